''' <summary>J01–J03: start path, first deploy and login.</summary>
Public Class InicioTests

    <Fact>
    Public Sub Login_aceita_admin_e_recusa_senha_errada()
        AmbienteTeste.Novo()
        Dim login As New Login
        login.Origem = 1
        Dim aceito As Boolean
        Tela.Responde(Sub() aceito = login.Confere(),
                      Sub(f) Preenche(f, "admin", "errada"),
                      Sub(msg) msg.DialogResult = Windows.Forms.DialogResult.OK,
                      Sub(f) Preenche(f, "admin", "admin"))
        Assert.True(aceito)
        Assert.Equal(1, login.Id_Usuario)
        Assert.Equal(0, login.Id_Nivel)
        Assert.Single(Tela.Mensagens)
    End Sub

    Private Shared Sub Preenche(ByVal f As Form, ByVal usuario As String, ByVal senha As String)
        Tela.Controle(Of TextBox)(f, "LoginUsuario").Text = usuario
        Tela.Controle(Of TextBox)(f, "SenhaUsuario").Text = senha
        Tela.Controle(Of Button)(f, "OK").PerformClick()
    End Sub

End Class
