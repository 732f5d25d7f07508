' A dialog that collects delivery details for an account: the delivery fee, courier, number of
' receipt copies and an optional note. The write properties fill the form, and the read properties
' expose the entered values once the dialog closes with OK or Cancel. On load, the saved copy
' count and note checkbox state are read from the application config. On close, each is written
' back only if it changed. The copy count is held between 1 and 4 by the scroll bar and by the
' check when the box loses focus.
Imports System.Windows.Forms
Public Class frmSelDadosDelivery
    ''' <summary>
    ''' These two fields keep the values read at load, so FormClosed can tell whether anything needs
    ''' saving.
    ''' </summary>
    Private mbCheckObs As Boolean = False
    Private msNumVias As String = "1"

    Public WriteOnly Property NomeConta() As String
        Set(ByVal Value As String)
            NomeConta_Label.Text = Value
        End Set
    End Property

    Public Property TaxaEntrega() As Decimal
        Set(ByVal Value As Decimal)
            ' The fee is shown through Converte.Mascara, and the getter parses the text back with
            ' Converte.CToDec, so edits the user makes are what the caller receives.
            TaxaEntrega_TextBox.Text = Converte.Mascara(Value, 0, True, 0)
        End Set
        Get
            Return Converte.CToDec(TaxaEntrega_TextBox.Text)
        End Get
    End Property

    ReadOnly Property Entregador() As String
        Get
            Return Entregador_TextBox.Text.Trim
        End Get
    End Property

    ReadOnly Property NumeroVias() As Integer
        Get
            Return Converte.CToInt(NumeroVias_TextBox.Text, 0)
        End Get
    End Property


    ReadOnly Property Observação() As String
        Get
            Return Obs_TextBox.Text.Trim
        End Get
    End Property

    Private Sub frmSelDadosDelivery_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = My.Resources.Motoboy_ico
        ' The key is built from the form's Name, which keeps these settings separate from other
        ' forms that use the same "Formularios" section.
        msNumVias = AppConfigTrab.LerAppConfig("Formularios", Me.Name & ".NumViasCupomDelivery", NumeroVias_TextBox.Text, True, "")
        NumeroVias_TextBox.Text = msNumVias.ToString

        mbCheckObs = CBool(AppConfigTrab.LerAppConfig("Formularios", Me.Name & ".CheckedCampoObserv", Obs_CheckBox.Checked.ToString, True, ""))
        ' If the loaded state differs from the designer's, setting Checked raises CheckedChanged,
        ' which resizes the form before it is shown.
        Obs_CheckBox.Checked = mbCheckObs

        Entregador_TextBox.Focus()
    End Sub


    Private Sub frmSelDadosDelivery_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not NumeroVias_TextBox.Text.Equals(msNumVias) Then
            AppConfigTrab.SalvaAppConfig("Formularios", Me.Name & ".NumViasCupomDelivery", NumeroVias_TextBox.Text, True, "")
        End If
        If Not Obs_CheckBox.Checked.Equals(mbCheckObs) Then
            AppConfigTrab.SalvaAppConfig("Formularios", Me.Name & ".CheckedCampoObserv", Obs_CheckBox.Checked.ToString, True, "")
        End If
    End Sub

    Private Sub Aceitar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceitar_Button.Click
        ' An empty fee is turned into "0" so the TaxaEntrega getter always parses text rather than
        ' an empty string.
        If TaxaEntrega_TextBox.Text.Trim.Equals(String.Empty) Then TaxaEntrega_TextBox.Text = "0"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' A Static local keeps its value across events for this form instance. It is passed to
        ' AddVScrollBar.ValueChanged together with the scroll bar.
        Static nValAntVScrollBar As Integer = 0
        NumeroVias_TextBox.Text = AddVScrollBar.ValueChanged(VScrollBar1, nValAntVScrollBar, NumeroVias_TextBox.Text)
        ' Only the upper bound is enforced here: a result of 5 becomes "4". Empty or zero values
        ' are corrected in the LostFocus handler.
        If CInt(NumeroVias_TextBox.Text) > 4 Then NumeroVias_TextBox.Text = "4"
    End Sub

    Private Sub TaxaEntrega_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TaxaEntrega_TextBox.KeyPress
        ' This is the same key filter used for the copy count, called with 1 as the second
        ' argument instead of 0.
        SoNumero(e.KeyChar, 1, "")
    End Sub

    Private Sub NumeroVias_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroVias_TextBox.KeyPress
        SoNumero(e.KeyChar, 0, "")
    End Sub

    Private Sub NumeroVias_TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroVias_TextBox.LostFocus
        ' An empty or zero count becomes 1 and anything over 4 becomes 4, keeping the count within
        ' 1 to 4.
        If NumeroVias_TextBox.Text.Trim.Equals(String.Empty) OrElse CInt(NumeroVias_TextBox.Text) = 0 Then
            NumeroVias_TextBox.Text = "1"
        ElseIf CInt(NumeroVias_TextBox.Text) > 4 Then
            NumeroVias_TextBox.Text = "4"
        End If
    End Sub

    Private Sub TaxaEntrega_TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TaxaEntrega_TextBox.LostFocus
        If TaxaEntrega_TextBox.Text.Trim.Equals(String.Empty) Then
            TaxaEntrega_TextBox.Text = "0"
        Else
            TaxaEntrega_TextBox.Text = FormatoMonetario(TaxaEntrega_TextBox.Text, 2)
        End If
    End Sub

    Private Sub Obs_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obs_CheckBox.CheckedChanged
        If Obs_CheckBox.Checked Then
            ' With the note shown, the form grows by 90 pixels (314 to 404) and the panel by 93
            ' (205 to 298) to make room for the note box and its label.
            Me.Height = 404
            Panel1.Height = 298
            Obs_CheckBox.BackColor = Color.LightBlue
        Else
            Me.Height = 314
            Panel1.Height = 205
            Obs_CheckBox.BackColor = Color.White
        End If
        Obs_TextBox.Visible = Obs_CheckBox.Checked
        Label4.Visible = Obs_TextBox.Visible
    End Sub

End Class
