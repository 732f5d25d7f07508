''' <summary>
''' A login dialog that collects a user name and password and hands them back trimmed through
''' read-only properties once it closes with OK or Cancel. The caller sets Origem, and optionally
''' LegendaCampoSenha, before showing the form, because Load reads both to decide how to prefill the
''' user field. The Up and Down arrows move focus between the two text boxes.
''' </summary>
Public Class frmLogin
    ''' <summary>
    ''' Prefill mode read at Load: 0 restores the last saved login, 1 clears the field, 2 puts in
    ''' admin, and any other value leaves the field as it is.
    ''' </summary>
    Private miOrigem As Integer = 1
    Public WriteOnly Property Origem() As Integer
        Set(ByVal value As Integer)
            miOrigem = value
        End Set
    End Property

    Public ReadOnly Property Login() As String
        Get
            Return LoginUsuario.Text.Trim
        End Get
    End Property

    Public ReadOnly Property Senha() As String
        Get
            Return SenhaUsuario.Text.Trim
        End Get
    End Property

    Private msLegendaCampoSenha As String = "senha do usuário para acesso ao aplicativo (inicial = admin)"
    Public WriteOnly Property LegendaCampoSenha() As String
        Set(ByVal value As String)
            msLegendaCampoSenha = value
        End Set
    End Property

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Login_ico
        SenhaUsuario.Text = String.Empty
        My.Application.DoEvents()

        If miOrigem = 0 Then
            LoginUsuario.Text = AppConfigTrab.LerAppConfig("Outros", "UltimoLoginUser", String.Empty, True, "")
            ' The simulated Tab moves focus past the prefilled user field to the next control.
            SendKeys.Send("{TAB}")

        ElseIf miOrigem = 1 Then
            LoginUsuario.Text = String.Empty

        ElseIf miOrigem = 2 Then
            LoginUsuario.Text = "admin"
            SendKeys.Send("{TAB}")
            ' Only mode 2 attaches the password hint tooltip, so LegendaCampoSenha has no visible
            ' effect in other modes.
            ToolTip1.SetToolTip(SenhaUsuario, msLegendaCampoSenha)
        End If
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Login_do_Usuario)
    End Sub

    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.Click
        ' DialogResult is set before Close so that a ShowDialog caller can tell OK from Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LoginUsuario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LoginUsuario.KeyDown
        If e.KeyCode = Keys.Down Then
            SenhaUsuario.Focus()
        End If
    End Sub

    Private Sub SenhaDigitada_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SenhaUsuario.KeyDown
        If e.KeyCode = Keys.Up Then
            LoginUsuario.Focus()
        End If
    End Sub
End Class
