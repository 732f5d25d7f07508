''' <summary>J01–J03, J06: start path, first deploy, login and exit.</summary>
Public Class InicioTests

    <Fact>
    Public Sub Login_aceita_admin_e_recusa_senha_errada()
        AmbienteTeste.Novo()
        Dim login As New Login
        login.Origem = 1
        Dim aceito As Boolean
        Tela.Responde(Sub() aceito = login.Confere(),
                      Sub(f) Preenche(f, "admin", "errada"),
                      Tela.Botao(Windows.Forms.DialogResult.OK),
                      Sub(f) Preenche(f, "admin", "admin"))
        Assert.True(aceito)
        Assert.Equal(1, login.Id_Usuario)
        Assert.Equal(0, login.Id_Nivel)
        Assert.Single(Tela.Mensagens)
    End Sub

    <Fact>
    Public Sub Primeiro_inicio_implanta_o_banco_e_o_segundo_vai_direto_ao_login()
        AmbienteTeste.PastaVazia()
        Dim janela As MDIParent1 = Inicia()
        Assert.Contains(Global.Comanda.My.Resources.Resources.C05_MSG_DB_IMPLANTADO.Substring(0, 20), Tela.Mensagens.Single)
        Assert.True(IO.File.Exists(IO.Path.Combine(m_Inicial.gsPastaTrabalho, "DB_Comanda.MDB")))
        Assert.True(janela.Cadastros_ToolStripMenuItem.Enabled)
        Assert.False(janela.Comanda_ToolStripMenuItem.Enabled)
        Assert.Equal(Today.ToShortDateString, janela.StatusStrip.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).First(Function(t) t.Contains("/")).Trim)
        janela.Close()

        Tela.Mensagens.Clear()
        Inicia().Close()
        Assert.Empty(Tela.Mensagens)
    End Sub

    ''' <summary>Shows the main window as the program does and logs in as admin.</summary>
    Private Shared Function Inicia() As MDIParent1
        Dim janela As MDIParent1 = Global.Comanda.My.MyProject.Forms.MDIParent1
        Dim logado As Boolean = False
        Tela.Responde(Sub()
                          janela.Show()
                          Dim limite As Date = Now.AddSeconds(30)
                          Do Until logado OrElse Now > limite
                              Application.DoEvents()
                          Loop
                      End Sub,
                      Sub(f)
                          Preenche(f, "admin", "admin")
                          logado = True
                      End Sub)
        Assert.True(logado)
        Application.DoEvents()
        Return janela
    End Function

    Private Shared Sub Preenche(ByVal f As Form, ByVal usuario As String, ByVal senha As String)
        Tela.Controle(Of TextBox)(f, "LoginUsuario").Text = usuario
        Tela.Controle(Of TextBox)(f, "SenhaUsuario").Text = senha
        Tela.Controle(Of Button)(f, "OK").PerformClick()
    End Sub

End Class
