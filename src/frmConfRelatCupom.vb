''' <summary>
''' Dialog that shows an account name and asks for a number of people, closing with OK only when the
''' typed count is numeric and with Cancel from the Cancel button or Escape. The caller sets
''' NomeConta and can preset QuantidadePessoas before showing it, then reads QuantidadePessoas
''' afterwards. The text box is the only store for the count, and the scroll bar rewrites it through
''' AddVScrollBar.ValueChanged.
''' </summary>
Public Class frmConfRelatCupom

    Public WriteOnly Property NomeConta() As String
        Set(ByVal Value As String)
            NomeConta_Label.Text = Value
        End Set
    End Property

    Public Property QuantidadePessoas() As Integer
        Get
            ' Text that CInt cannot convert, such as empty or "abc", yields 1, so the getter does
            ' not throw on bad text.
            Dim tmpQuantidadePessoas As Integer = 1
            Try
                tmpQuantidadePessoas = CInt(QuantidadePessoas_TextBox.Text)
            Catch ex As Exception
                tmpQuantidadePessoas = 1
            End Try
            Return tmpQuantidadePessoas
        End Get
        Set(ByVal Value As Integer)
            QuantidadePessoas_TextBox.Text = Value.ToString()
        End Set
    End Property

    Private Sub frmConfRelatCupom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = My.Resources.Impressora_ico
    End Sub

    Private Sub Formulario_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape goes through the Cancel button's click so it closes the dialog the same way.
        If e.KeyCode.Equals(Keys.Escape) Then Cancelar_Button.PerformClick()
    End Sub

    Private Sub Aceitar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceitar_Button.Click
        ' On non-numeric text the dialog stays open, with the box reset to 1 and focused for
        ' another try.
        If IsNumeric(QuantidadePessoas_TextBox.Text) Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            Me.QuantidadePessoas_TextBox.Text = "1"
            Me.QuantidadePessoas_TextBox.Focus()
        End If
    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub QuantidadePessoas_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QuantidadePessoas_TextBox.KeyPress
        Oper_Diversas.SoNumero(e.KeyChar, 0, "")
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' The Static value persists per form instance between scroll events and is handed to
        ' AddVScrollBar.ValueChanged with the current text.
        Static tmpUltimoValor As Integer = 0

        QuantidadePessoas_TextBox.Text = AddVScrollBar.ValueChanged(VScrollBar1, tmpUltimoValor, QuantidadePessoas_TextBox.Text)
    End Sub

End Class
