' A summary dialog with three exits: print the summary and close returning Yes, close without
' printing returning Ignore, or cancel returning Cancel. Load restores the saved window dimensions
' and the last default button from configuration, Shown focuses that button, and FormClosed saves
' both back. Only the print and no-print buttons change the remembered choice.
Imports System.Windows.Forms

Public Class frmResumoReceb

    Const kKeyBtnDefault As String = ".BotaoDefault"

    ''' <summary>
    ''' Persisted under the form name plus kKeyBtnDefault; in Shown, 1 focuses the print button and
    ''' any other value focuses the no-print button.
    ''' </summary>
    Dim miBotaoDefault As Integer = 1 ' 1=ImprimirResumo_Button; 2=EncerrarSemImprimir_Button
    Dim maDimensaoForm() As Integer = {50, 50, 370, 534}

    Private Sub frmResumoReceb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Redimensiona largura
        Me.Width = 534

        ' Restaura dimensoes do formulário a partir da base de dados AppCongif.
        ConfigForm.LerConfigForm(Me, maDimensaoForm, False, True, False, Nothing, False)

        ' Se form esta maximizado, restaura para normal.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        ' Read after LerConfigForm; when no value is stored the default "1" applies, so the print
        ' button gets focus.
        miBotaoDefault = CInt(AppConfigTrab.LerAppConfig("Formularios", Me.Name & kKeyBtnDefault, "1", True, ""))

    End Sub

    Private Sub frmResumoReceb_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Done in Shown rather than Load because a control can take focus only once the form is
        ' visible.
        If miBotaoDefault = 1 Then
            ImprimirResumo_Button.Focus()
        Else
            EncerrarSemImprimir_Button.Focus()
        End If
    End Sub

    Private Sub frmResumoReceb_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' A minimized window is left alone; otherwise the width stays pinned and the height never
        ' drops below 340.
        If Not Me.WindowState = FormWindowState.Minimized Then
            ' Fixa a largura e limita a altura mínima
            Me.Width = 534
            If Me.Height < 340 Then Me.Height = 340
        End If
    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Salva dimensoes do formulario em AppConfig
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)
        ' Runs on every close, including Cancel and the window's close box, so a value loaded and
        ' never changed is written back unchanged.
        AppConfigTrab.SalvaAppConfig("Formularios", Me.Name & kKeyBtnDefault, miBotaoDefault.ToString, True, "")

        Me.Dispose()
    End Sub

    Private Sub ImprimirResumo_Button_Click(sender As Object, e As EventArgs) Handles ImprimirResumo_Button.Click
        ' Set before printing so FormClosed stores the print button as the next default.
        miBotaoDefault = 1
        ImprimirResumo()
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub EncerrarSemImprimir_Button_Click(sender As Object, e As EventArgs) Handles EncerrarSemImprimir_Button.Click
        miBotaoDefault = 2
        Me.DialogResult = Windows.Forms.DialogResult.Ignore
        Me.Close()
    End Sub

    Private Sub CancelarEncerramento_Button_Click(sender As Object, e As EventArgs) Handles CancelarEncerramento_Button.Click
        ' miBotaoDefault is left as it was, so cancelling keeps the previous default.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ImprimirResumo()
        ' Imprimir RelatorioTotalProdutos
        Dim obj As New Relatorios
        obj.RelatorioResumoRecebimento(Me.ListBox1)
        obj = Nothing

    End Sub

End Class
