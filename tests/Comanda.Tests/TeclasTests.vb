Imports System.Reflection

''' <summary>
''' The keys the program types itself (SendKeys): the on-screen keypads, which type the digit or letter
''' of the tapped key into the focused box, and Enter moving on to the next field as Tab. The program is
''' started and logged in as on a real start; the locked screens are opened the way MDIParent1's menu
''' handlers open them. A tap on a keypad key is its Click event; the keys reach the box when the
''' program's messages are pumped, as they do between two taps.
''' </summary>
Public Class TeclasTests

    ''' <summary>Starts the program, logs in as admin and writes the test's accounts, waiters and a product.</summary>
    Private Shared Sub Inicia()
        AmbienteTeste.PastaVazia()
        Dim janela As MDIParent1 = AmbienteTeste.Entra()
        Assert.False(janela.Comanda_ToolStripMenuItem.Enabled)
        Tela.Mensagens.Clear()
        Sql("INSERT INTO Garcons (Id_Garcom, Nome, Id_Papel, Sexo, Foto, Desativado) VALUES (1, 'João', 2, 'M', '', 0), (2, 'Maria', 2, 'F', '', 0)")
        Sql("INSERT INTO Contas (Id_Conta, Nome, TaxaServico) VALUES (1, 'Mesa 01', 10), (2, 'Mesa 02', 10), (3, 'Mesa 03', 12.5), (13, 'Mesa 13', 10)")
        Sql("INSERT INTO Grupos (Id_Grupo, Grupo, Icone_Grupo) VALUES (1, 'Bebidas', '')")
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Preco, Id_Local, Id_Grupo, Id_Un, IncideTxServico, EnviarPedido, ObsPedido, Icone_Produto) VALUES (1, 'Caipirinha', 15, 1, 1, 0, -1, 0, 0, '')")
    End Sub

    ''' <summary>Raises a control's event as the user's action does (OnClick, OnKeyDown…), then lets the
    ''' program's queued messages run, the keys it sent among them.</summary>
    Private Shared Sub Dispara(ByVal controle As Control, ByVal metodo As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(metodo, Privado).Invoke(controle, New Object() {e})
        For i As Integer = 1 To 3
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Taps the keys of an on-screen keypad, by name, in order.</summary>
    Private Shared Sub Toca(ByVal f As Form, ByVal ParamArray teclas() As String)
        For Each tecla As String In teclas
            Dispara(f.Controls.Find(tecla, True).Single, "OnClick", EventArgs.Empty)
        Next
    End Sub

    ''' <summary>Enter pressed in a field.</summary>
    Private Shared Sub Enter(ByVal campo As Control)
        Dispara(campo, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    <Fact>
    Public Sub J17_teclado_numerico_digita_no_campo_em_foco_e_abre_a_conta()
        Inicia()
        Try
            Menu("SelecaoNumGarcomConta_ToolStripMenuItem_Click")
            Dim numeros As frmSelecNumGarcomConta = Formularios.frmSelecNumGarcomConta
            Dim garcom As TextBox = Tela.Controle(Of TextBox)(numeros, "CodigoGarcom_TextBox")
            Dim conta As TextBox = Tela.Controle(Of TextBox)(numeros, "CodigoConta_TextBox")
            garcom.Focus()
            Toca(numeros, "Button2")
            Assert.Equal("2", garcom.Text)
            ' The keypad's Enter goes to the account box; the waiter's name replaces its caption.
            Toca(numeros, "Enter_Button")
            Assert.True(conta.Focused)
            Assert.Equal("Maria", Tela.Controle(Of Label)(numeros, "CodigoGarcom_Label").Text)
            Toca(numeros, "Button1", "Button3")
            Assert.Equal("13", conta.Text)
            Assert.Equal("2", garcom.Text)

            Tela.Responde(Sub() Toca(numeros, "Enter_Button"))
            Assert.Empty(Tela.Mensagens)
            Dim cmd As frmComanda1 = Application.OpenForms.OfType(Of frmComanda1).Single
            Assert.Equal(13, CInt(Campo(cmd, "mi_IdConta")))
            Assert.Equal(2, CInt(Campo(cmd, "mi_IdGarcom")))
        Finally
            FechaSemSalvar()
        End Try
    End Sub

    <Fact>
    Public Sub J22_teclado_da_comanda_digita_o_codigo_e_a_quantidade_e_enter_busca_o_produto()
        Inicia()
        Try
            ' The keypad is a setting; the order window of account 1 is opened from the accounts board.
            Sql("UPDATE Parametros SET UsarTecladoVirtual = -1 WHERE Id = 1")
            Menu("ComandaOperador_ToolStripMenuItem_Click")
            Dim quadro As frmQuadroContas = Formularios.frmQuadroContas
            Tela.Controle(Of ListView)(quadro, "ListView1").Items("1").Selected = True
            Tela.Responde(Sub() quadro.GetType.GetMethod("ListView1_ItemActivate", Privado).Invoke(quadro, {quadro, EventArgs.Empty}))
            Dim cmd As frmComanda1 = Application.OpenForms.OfType(Of frmComanda1).Single
            Dim codigo As TextBox = Tela.Controle(Of TextBox)(cmd, "CodigoProduto_TextBox")
            Dim quantidade As TextBox = Tela.Controle(Of TextBox)(cmd, "Quantidade_TextBox")

            ' The code box has the focus; a tap on it brings up the keypad.
            Assert.True(codigo.Focused)
            Dispara(codigo, "OnClick", EventArgs.Empty)
            Assert.True(Tela.Controle(Of Panel)(cmd, "Teclado_Panel").Visible)
            Toca(cmd, "Button1")
            Assert.Equal("1", codigo.Text)
            ' Enter on the code goes on to the quantity, and leaving the code looks the product up.
            Enter(codigo)
            Assert.True(quantidade.Focused)
            Assert.Equal("Caipirinha", Tela.Controle(Of TextBox)(cmd, "PesquisaProduto_TextBox").Text)
            quantidade.SelectAll()
            Toca(cmd, "Button2", "Button10", "Button5", "Button10")
            Assert.Equal("2,5", quantidade.Text)

            Tela.Responde(Sub() Tela.Controle(Of Button)(cmd, "Incluir_Button").PerformClick())
            Assert.Empty(Tela.Mensagens)
            Assert.Equal(2.5, CDbl(Valor("SELECT Quantidade FROM Comanda WHERE Id_Conta = 1 AND Id_Produto = 1")))
        Finally
            FechaSemSalvar()
        End Try
    End Sub

    <Fact>
    Public Sub J90_quadro_do_garcom_fecha_sozinho_com_o_ponteiro_parado_sobre_ele()
        Inicia()
        Try
            Sql("UPDATE Parametros SET TempoRefrescarContas = 1, TempoQuadroMesasAberto = 3 WHERE Id = 1")
            Menu("SelecaoGarcomCodigo_ToolStripMenuItem_Click")
            Dim teclado As frmSelecaoGarcom = Formularios.frmSelecaoGarcom
            Tela.Controle(Of TextBox)(teclado, "CodigoGarcom_TextBox").Text = "1"
            Tela.Controle(Of Button)(teclado, "Aceitar_Button").PerformClick()
            Dim quadro As frmQuadroContas = Formularios.frmQuadroContas
            Dim contas As ListView = Tela.Controle(Of ListView)(quadro, "ListView1")
            ' The pointer rests on the board while the list is rebuilt every second.
            Cursor.Position = contas.PointToScreen(New Point(contas.Width \ 2, contas.Height \ 2))
            Dim limite As Date = Now.AddSeconds(6)
            Do Until Now > limite OrElse Not quadro.Created
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            Assert.False(quadro.Created)
            Assert.True(teclado.Enabled)
        Finally
            FechaSemSalvar()
        End Try
    End Sub

    <Fact>
    Public Sub J10_enter_passa_ao_campo_seguinte_no_cadastro_de_garcons()
        Inicia()
        Dim principal As MDIParent1 = Formularios.MDIParent1
        Tela.Responde(Sub()
                          principal.CadastroGarcons_ToolStripMenuItem.PerformClick()
                          Application.DoEvents()
                      End Sub)
        Dim f As frmCadastroGarcons = Application.OpenForms.OfType(Of frmCadastroGarcons).Single
        Try
            Tela.Responde(Sub() f.BindingNavigatorAddNewItem.PerformClick())
            Assert.True(f.Nome.Focused)
            f.Nome.Text = "Rui"
            Enter(f.Nome)
            Assert.True(f.CI.Focused)
            f.CI.Text = "12345"
            Enter(f.CI)
            Assert.True(f.CPF.Focused)
            f.CPF.Text = "123-4"
            Enter(f.CPF)
            Assert.True(f.Telefone.Focused)

            Tela.Responde(Sub() f.BindingNavigatorSaveItem.PerformClick())
            Assert.Empty(Tela.Mensagens)
            Assert.Equal("Rui|12345|123-4", String.Join("|", Valor("SELECT Nome FROM Garcons WHERE Id_Garcom = 3"),
                                                         Valor("SELECT CI FROM Garcons WHERE Id_Garcom = 3"),
                                                         Valor("SELECT CPF FROM Garcons WHERE Id_Garcom = 3")))
        Finally
            FechaSemSalvar()
        End Try
    End Sub

End Class
