''' <summary>J01–J03, J06: start path, first deploy, login and exit.</summary>
Public Class InicioTests

    <Fact>
    Public Sub Login_aceita_admin_e_recusa_senha_errada()
        AmbienteTeste.Novo()
        Dim login As New Login
        login.Origem = 1
        Dim aceito As Boolean
        ' The first answer enters admin with a wrong password and presses OK; the login comes back
        ' for the second answer, which enters the right password, so Confere returns True as user
        ' 1 at level 0.
        Tela.Responde(Sub() aceito = login.Confere(),
                      Sub(f) AmbienteTeste.Preenche(f, "admin", "errada"),
                      Tela.Botao(Windows.Forms.DialogResult.OK),
                      Sub(f) AmbienteTeste.Preenche(f, "admin", "admin"))
        Assert.True(aceito)
        Assert.Equal(1, login.Id_Usuario)
        Assert.Equal(0, login.Id_Nivel)
        ' Exactly one message box is expected across both attempts.
        Assert.Single(Tela.Mensagens)
    End Sub

    <Fact>
    Public Sub Primeiro_inicio_implanta_o_banco_e_o_segundo_vai_direto_ao_login()
        AmbienteTeste.PastaVazia()
        Dim janela As MDIParent1 = AmbienteTeste.Entra()
        Assert.Contains(Global.Comanda.My.Resources.Resources.C05_MSG_DB_IMPLANTADO.Substring(0, 20), Tela.Mensagens.Single)
        Assert.True(IO.File.Exists(IO.Path.Combine(m_Inicial.gsPastaTrabalho, "DB_Comanda.MDB")))
        Assert.True(janela.Cadastros_ToolStripMenuItem.Enabled)
        Assert.False(janela.Comanda_ToolStripMenuItem.Enabled)
        Assert.Equal(Today.ToShortDateString, janela.StatusStrip.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).First(Function(t) t.Contains("/")).Trim)
        janela.Close()

        ' A second start on the same folder finds the database already deployed, so it must show
        ' no message at all.
        Tela.Mensagens.Clear()
        AmbienteTeste.Entra().Close()
        Assert.Empty(Tela.Mensagens)
    End Sub

End Class
