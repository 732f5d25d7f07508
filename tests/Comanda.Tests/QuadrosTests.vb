Imports System.Reflection

''' <summary>
''' J14–J21, J28–J30, J90, J92: the account boards (quadros). The program is started and logged in
''' as on a real start, so the Comanda menu is locked (licence); each board is then opened the way
''' MDIParent1's menu handler for it does, by running that handler.
''' </summary>
Public Class QuadrosTests

    ''' <summary>Starts the program, logs in as admin and writes the test's accounts, waiters and clients.</summary>
    Private Shared Function Inicia() As MDIParent1
        ' Each test starts from an empty working folder, so the first start deploys a fresh
        ' database before the rows below are written into it.
        AmbienteTeste.PastaVazia()
        Dim janela As MDIParent1 = AmbienteTeste.Entra()
        ' The licence lock is in force: the boards are reached only through their handlers.
        Assert.False(janela.Comanda_ToolStripMenuItem.Enabled)
        ' The deploy message from the first start is cleared so that each test's Assert.Empty on
        ' Tela.Mensagens sees only the messages of its own steps.
        Tela.Mensagens.Clear()
        Sql("INSERT INTO Garcons (Id_Garcom, Nome, Id_Papel, Sexo, Foto, Desativado) VALUES (1, 'João', 2, 'M', '', 0), (2, 'Maria', 2, 'F', '', 0)")
        ' Accounts 1 to 5 give one board state each (closed, open, printed, to close, in
        ' operation); 6 is deactivated, 7 hidden and 100001 lies above the board's range. Only
        ' account 3 has a 12.5 service rate, which is how the tests tell that an order window took
        ' the rate of the account chosen.
        Sql("INSERT INTO Contas (Id_Conta, Nome, TaxaServico, Aberta, Impressa, FecharConta, Desativada, Ocultar, Status) VALUES " &
            "(1, 'Mesa 01', 10, 0, 0, 0, 0, 0, 0), (2, 'Mesa 02', 10, -1, 0, 0, 0, 0, 0), (3, 'Mesa 03', 12.5, -1, -1, 0, 0, 0, 0), " &
            "(4, 'Mesa 04', 10, -1, 0, -1, 0, 0, 0), (5, 'Mesa 05', 10, -1, 0, 0, 0, 0, 1), (6, 'Balcão', 0, 0, 0, 0, -1, 0, 0), " &
            "(7, 'Oculta', 0, 0, 0, 0, 0, -1, 0), (100001, 'Reserva', 0, 0, 0, 0, 0, 0, 0)")
        ' Client 200001, code 1001, has its own service rate of 8 and delivery fee of 7.5, unlike
        ' any account, so J19 to J21 can see which value the order window used.
        Sql("INSERT INTO Clientes (Id_Cliente, Codigo, Nome, TaxaEntrega, TaxaServico) VALUES (200001, '1001', 'Ana Souza', 7.5, 8)")
        Sql("INSERT INTO Grupos (Id_Grupo, Grupo, Icone_Grupo) VALUES (1, 'Bebidas', '')")
        ' Two products of group 1 for the touch board in J92; Id_Un 0 shows there as UN.
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Preco, Id_Local, Id_Grupo, Id_Un, IncideTxServico, Icone_Produto) VALUES (1, 'Refrigerante', 6.5, 1, 1, 0, -1, ''), (2, 'Suco', 8, 1, 1, 0, -1, '')")
        Return janela
    End Function

    Private Shared Function Lista(ByVal f As Form, ByVal nome As String) As ListView
        Return Tela.Controle(Of ListView)(f, nome)
    End Function

    ''' <summary>Selects the list item of an account, as a tap on it does before the click event.</summary>
    Private Shared Sub Seleciona(ByVal lista As ListView, ByVal idConta As Integer)
        ' Items are looked up by key, which is the account id as text; an id not on the list gives
        ' Nothing and the next line throws.
        Dim item As ListViewItem = lista.Items(idConta.ToString)
        item.Selected = True
        ' Selection and focus are both set, as a tap sets both.
        item.Focused = True
    End Sub

    ''' <summary>The order window the board opened.</summary>
    Private Shared Function Comanda() As frmComanda1
        ' Single fails the test unless exactly one order window is open.
        Return Application.OpenForms.OfType(Of frmComanda1).Single
    End Function

    Private Shared Function Estados(ByVal lista As ListView) As String
        ' Builds a string such as "1=fechada 2=aberta" from each item's key and image key in list
        ' order, so a whole board's states compare in one assert.
        Return String.Join(" ", lista.Items.Cast(Of ListViewItem).Select(Function(i) i.Name & "=" & i.ImageKey))
    End Function

    <Fact>
    Public Sub J14_quadro_de_contas_mostra_os_estados_e_abre_a_comanda_da_conta()
        Inicia()
        Try
            Menu("ComandaOperador_ToolStripMenuItem_Click")
            Dim quadro As frmQuadroContas = Formularios.frmQuadroContas
            ' Each account's flags become a state image: fechada for 1 (Aberta 0), aberta for 2,
            ' impressa for 3 (Impressa -1), imprimir for 4 (FecharConta -1), operacao for 5
            ' (Status 1).
            Dim contas As ListView = Lista(quadro, "ListView1")
            ' Deactivated, hidden and ids from 100000 up stay off the board.
            Assert.Equal("1=fechada 2=aberta 3=impressa 4=imprimir 5=operacao", Estados(contas))

            Seleciona(contas, 3)
            ' Account 3 is activated from the operator board, so the window takes its 12.5 rate,
            ' origin OperadorDireto and no waiter (id 0).
            Tela.Responde(Sub() Evento(quadro, "ListView1_ItemActivate"))
            Assert.Empty(Tela.Mensagens)
            Dim cmd As frmComanda1 = Comanda()
            Assert.Equal(3, CInt(Campo(cmd, "mi_IdConta")))
            Assert.Equal(CInt(FormOrigem.OperadorDireto), CInt(Campo(cmd, "mi_Origem")))
            Assert.Equal(0, CInt(Campo(cmd, "mi_IdGarcom")))
            Assert.Equal(12.5F, CSng(Campo(cmd, "msTaxaServico")))
            ' The board waits (locked) while the order window is open; the tab shows it is in use.
            Assert.False(quadro.Enabled)
            Assert.Equal("impressa2", contas.Items("3").ImageKey)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J15_garcons_e_contas_libera_as_contas_pelo_garcom_escolhido()
        Inicia()
        Try
            Menu("ComandaGarconContas_ToolStripMenuItem_Click")
            Dim quadro As frmQuadroGarcomContas = Formularios.frmQuadroGarcomContas
            Dim garcons As ListView = Lista(quadro, "ListView1")
            Dim contas As ListView = Lista(quadro, "ListView2")
            ' Waiters are listed João then Maria, and the account list stays disabled until a
            ' waiter is chosen.
            Assert.Equal({"João", "Maria"}, garcons.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
            Assert.False(contas.Enabled)

            ' Item 1 is Maria (id 2); her click enables the account list and puts her name at the
            ' end of the title.
            garcons.Items(1).Selected = True
            Evento(quadro, "ListView1_Click")
            Assert.True(contas.Enabled)
            Assert.EndsWith("Maria", quadro.Text)
            Seleciona(contas, 2)
            ' The order window takes waiter 2 and her name from the board, with origin
            ' QuadroSelMisto.
            Tela.Responde(Sub() Evento(quadro, "ListView2_ItemActivate"))
            Assert.Empty(Tela.Mensagens)
            Dim cmd As frmComanda1 = Comanda()
            Assert.Equal(2, CInt(Campo(cmd, "mi_IdConta")))
            Assert.Equal(2, CInt(Campo(cmd, "mi_IdGarcom")))
            Assert.Equal("Maria", CStr(Campo(cmd, "msNomeGarcom")))
            Assert.Equal(CInt(FormOrigem.QuadroSelMisto), CInt(Campo(cmd, "mi_Origem")))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J16_foto_do_garcom_abre_o_quadro_de_contas_dele()
        Inicia()
        Try
            Menu("SelecaoGarcomFoto_ToolStripMenuItem_Click")
            Dim fotos As frmQuadroGarcom = Formularios.frmQuadroGarcom
            Dim garcons As ListView = Lista(fotos, "ListView1")
            ' Choosing Maria's photo opens the accounts board for her rather than an order window:
            ' the board carries origin QuadroSelGarcomFoto and waiter 2.
            garcons.Items(1).Selected = True
            Evento(fotos, "ListView1_Click")

            Dim quadro As frmQuadroContas = Formularios.frmQuadroContas
            Assert.True(quadro.Created)
            Assert.Equal(CInt(FormOrigem.QuadroSelGarcomFoto), CInt(Campo(quadro, "mi_Origem")))
            Assert.Equal(2, CInt(Campo(quadro, "m_IdGarcom")))
            Assert.EndsWith("Maria", quadro.Text)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J17_numero_do_garcom_e_da_conta_abre_a_comanda()
        Inicia()
        Try
            Menu("SelecaoNumGarcomConta_ToolStripMenuItem_Click")
            Dim numeros As frmSelecNumGarcomConta = Formularios.frmSelecNumGarcomConta
            ' Waiter code 2 and account code 3 are typed, then Enter in the account box opens the
            ' order window; the 12.5 rate shows it took account 3's own rate.
            Tela.Controle(Of TextBox)(numeros, "CodigoGarcom_TextBox").Text = "2"
            Tela.Controle(Of TextBox)(numeros, "CodigoConta_TextBox").Text = "3"
            Tela.Responde(Sub() Evento(numeros, "CodigoConta_KeyDown", New KeyEventArgs(Keys.Enter)))

            Assert.Empty(Tela.Mensagens)
            Dim cmd As frmComanda1 = Comanda()
            Assert.Equal(3, CInt(Campo(cmd, "mi_IdConta")))
            Assert.Equal(2, CInt(Campo(cmd, "mi_IdGarcom")))
            Assert.Equal(12.5F, CSng(Campo(cmd, "msTaxaServico")))
            Assert.Equal(CInt(FormOrigem.QuadroSelNumGarcConta), CInt(Campo(cmd, "mi_Origem")))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J18_codigo_do_garcom_no_teclado_abre_o_quadro_de_contas_dele()
        Inicia()
        Try
            Menu("SelecaoGarcomCodigo_ToolStripMenuItem_Click")
            Dim teclado As frmSelecaoGarcom = Formularios.frmSelecaoGarcom
            ' Per the asserts below, Button2 then Aceitar opens Maria's board (waiter 2) with
            ' origin QuadroSelGarcomNum and empties the code box for the next entry.
            Tela.Controle(Of Button)(teclado, "Button2").PerformClick()
            Tela.Controle(Of Button)(teclado, "Aceitar_Button").PerformClick()
            ' DoEvents lets queued window messages run so the board is open before it is looked
            ' up.
            Application.DoEvents()

            Dim quadro As frmQuadroContas = Formularios.frmQuadroContas
            Assert.Equal(CInt(FormOrigem.QuadroSelGarcomNum), CInt(Campo(quadro, "mi_Origem")))
            Assert.Equal(2, CInt(Campo(quadro, "m_IdGarcom")))
            Assert.Equal("", Tela.Controle(Of TextBox)(teclado, "CodigoGarcom_TextBox").Text)
            ' The keypad waits while its board is open and is free again when the board closes.
            Assert.False(teclado.Enabled)
            quadro.Close()
            Assert.True(teclado.Enabled)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J19_garcom_e_clientes_abre_a_conta_do_cliente_pelo_codigo()
        Inicia()
        Try
            Menu("ComandaGarcomCliente_ToolStripMenuItem_Click")
            Dim quadro As frmQuadroGarcomClientes = Formularios.frmQuadroGarcomClientes
            Dim clientes As ListView = Lista(quadro, "ListView2")
            ' No client rows are shown before any account exists for a client.
            Assert.Equal(0, clientes.Items.Count)

            ' Typing a client's code opens an account for the client and selects it on the board.
            Dim codigo As ToolStripTextBox = CType(Tela.Controle(Of ToolStrip)(quadro, "BindingNavigator1").Items("CodigoCliente_ToolStripTextBox"), ToolStripTextBox)
            ' Code 1001 is client 200001; Enter creates account 200001 with the client's name as
            ' occupant and selects its row.
            codigo.Text = "1001"
            Evento(quadro, "CodigoCliente_ToolStripTextBox_KeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal("Ana Souza", CStr(Valor("SELECT Ocupante FROM Contas WHERE Id_Conta = 200001")))
            Assert.Equal("200001", clientes.SelectedItems(0).Name)

            ' João (id 1) is chosen first; a click on the selected client row then opens the order
            ' window with the client's rate of 8 rather than an account rate.
            Lista(quadro, "ListView1").Items(0).Selected = True
            Evento(quadro, "ListView1_Click")
            Tela.Responde(Sub() Evento(quadro, "ListView2_Click"))
            Assert.Empty(Tela.Mensagens)
            Dim cmd As frmComanda1 = Comanda()
            Assert.Equal(200001, CInt(Campo(cmd, "mi_IdConta")))
            Assert.Equal(1, CInt(Campo(cmd, "mi_IdGarcom")))
            Assert.Equal(CInt(FormOrigem.QuadroGarcomCliente), CInt(Campo(cmd, "mi_Origem")))
            Assert.Equal(8.0F, CSng(Campo(cmd, "msTaxaServico")))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J20_clientes_cc_abre_a_conta_com_a_taxa_de_servico_do_cliente()
        Inicia()
        Try
            ' The client's account already exists with a service rate of 0, so the 8 expected
            ' below must come from the client record.
            Sql("INSERT INTO Contas (Id_Conta, Nome, Ocupante, CodigoCliente, TaxaServico, Aberta) VALUES (200001, 'Ana Souza', 'Ana Souza', '1001', 0, -1)")
            Menu("ComandaCliente_ToolStripMenuItem_Click")
            Dim quadro As frmQuadroClientes = Formularios.frmQuadroClientes
            Assert.StartsWith(Global.Comanda.My.Resources.Resources.F34_TIT_FORM_TEXT_2, quadro.Text)
            Dim clientes As ListView = Lista(quadro, "ListView1")
            ' The row text is the client code, subitem 1 the name, and the image key the account
            ' state.
            Assert.Equal("1001 Ana Souza aberta", String.Join(" ", clientes.Items(0).Text, clientes.Items(0).SubItems(1).Text, clientes.Items(0).ImageKey))

            Seleciona(clientes, 200001)
            Tela.Responde(Sub() Evento(quadro, "ListView1_Click"))
            Assert.Empty(Tela.Mensagens)
            Dim cmd As frmComanda1 = Comanda()
            Assert.Equal(CInt(FormOrigem.QuadroSelCliente), CInt(Campo(cmd, "mi_Origem")))
            Assert.Equal(8.0F, CSng(Campo(cmd, "msTaxaServico")))
            ' The current-account board leaves the delivery fee at 0 even though the client has
            ' 7.5.
            Assert.Equal(0D, CDec(Campo(cmd, "mdTaxaEntrega")))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J21_entrega_abre_a_conta_com_a_taxa_de_entrega_do_cliente()
        Inicia()
        Try
            Sql("INSERT INTO Contas (Id_Conta, Nome, Ocupante, CodigoCliente, TaxaServico, Aberta) VALUES (200001, 'Ana Souza', 'Ana Souza', '1001', 0, -1)")
            ' One item of 5.50, so the totals can be traced: 5,50 plus the 7,50 delivery fee gives
            ' 13,00, with the fee shown in the service label and no service charge.
            Sql("INSERT INTO Comanda (Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data) VALUES ('.', 200001, 1, 1, 5.5, @Data)", "@Data", Now)
            Menu("QuadroClientesEntregaEmDomicilio_ToolStripMenuItem_Click")
            Dim quadro As frmQuadroClientes = Formularios.frmQuadroClientes
            Assert.StartsWith(Global.Comanda.My.Resources.Resources.F34_TIT_FORM_TEXT_3, quadro.Text)

            Seleciona(Lista(quadro, "ListView1"), 200001)
            Tela.Responde(Sub() Evento(quadro, "ListView1_Click"))
            Assert.Empty(Tela.Mensagens)
            Dim cmd As frmComanda1 = Comanda()
            Assert.Equal(CInt(FormOrigem.QuadroDelivery), CInt(Campo(cmd, "mi_Origem")))
            Assert.Equal(7.5D, CDec(Campo(cmd, "mdTaxaEntrega")))
            Assert.Equal(0.0F, CSng(Campo(cmd, "msTaxaServico")))
            ' The window opens with the client's delivery fee in its totals (the fees are set before it is shown).
            Assert.Equal("5,50 7,50 13,00", String.Join(" ", {"SomaConta_Label", "TotalServico_Label", "TotalConta_Label"}.Select(Function(n) Tela.Controle(Of Label)(cmd, n).Text)))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J28_transfere_item_passa_o_item_escolhido_para_a_outra_conta()
        Inicia()
        Try
            ' Two items on account 2, one of each product; account 1 starts closed (Aberta 0).
            Sql("INSERT INTO Comanda (Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data, Id_Garcom) VALUES ('', 2, 1, 1, 6.5, @Data, 1), ('', 2, 2, 1, 8, @Data, 1)", "@Data", Now, "@Data", Now)
            Menu("TransfereItem_ToolStripMenuItem_Click")
            Dim transfere As frmTransfereItens = Formularios.frmTransfereItens
            Dim origem As TextBox = Tela.Controle(Of TextBox)(transfere, "CodigoConta1_TextBox")
            Dim destino As TextBox = Tela.Controle(Of TextBox)(transfere, "CodigoConta2_TextBox")
            origem.Text = "2"
            ' One Leave handler serves both boxes, so each call passes the box it stands for as
            ' sender.
            Evento(transfere, "CodigoConta_TextBox_Leave", remetente:=origem)
            destino.Text = "1"
            Evento(transfere, "CodigoConta_TextBox_Leave", remetente:=destino)
            Dim itens As ListView = Lista(transfere, "ListView1")
            Assert.Equal(2, itens.Items.Count)

            ' The first item is moved to the destination side and Aceitar writes the move: one
            ' item per account, and account 1 is opened by it.
            itens.Items(0).Selected = True
            Tela.Controle(Of Button)(transfere, "MoveDireita_Button").PerformClick()
            Tela.Responde(Sub() Tela.Controle(Of Button)(transfere, "Aceitar_Button").PerformClick())
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM Comanda WHERE Id_Conta = 1")))
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM Comanda WHERE Id_Conta = 2")))
            Assert.Equal(-1, CInt(Valor("SELECT Aberta FROM Contas WHERE Id_Conta = 1")))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J29_transferir_a_conta_pelo_menu_do_quadro_move_os_itens()
        Inicia()
        Try
            ' One row of quantity 2 on account 2; transferring the whole account moves that row
            ' and leaves account 2 empty.
            Sql("INSERT INTO Comanda (Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data, Id_Garcom) VALUES ('', 2, 1, 2, 6.5, @Data, 1)", "@Data", Now)
            Menu("ComandaOperador_ToolStripMenuItem_Click")
            Dim quadro As frmQuadroContas = Formularios.frmQuadroContas
            Seleciona(Lista(quadro, "ListView1"), 2)
            ' The board's context menu item is clicked with account 2 selected; DoEvents lets the
            ' transfer window open before it is looked up.
            Tela.Controle(Of ListView)(quadro, "ListView1").ContextMenuStrip.Items("TransfereConta_ToolStripMenuItem").PerformClick()
            Application.DoEvents()

            Dim transfere As frmTransfereConta = Application.OpenForms.OfType(Of frmTransfereConta).Single
            Dim origem As TextBox = Tela.Controle(Of TextBox)(transfere, "CodigoConta1_TextBox")
            Dim destino As TextBox = Tela.Controle(Of TextBox)(transfere, "CodigoConta2_TextBox")
            ' The window arrives with the source account from the board, read-only.
            Assert.Equal("2", origem.Text)
            Assert.True(origem.ReadOnly)
            ' The focus leaves the account given by the board and the destination is typed.
            Evento(transfere, "CodigoConta_TextBox_Leave", remetente:=origem)
            destino.Text = "1"
            Evento(transfere, "CodigoConta_TextBox_Leave", remetente:=destino)
            ' Confirmation answered Yes; the timed "transferred" notice is closed.
            Tela.Responde(Sub() Tela.Controle(Of Button)(transfere, "Aceitar_Button").PerformClick(),
                          Tela.Botao(DialogResult.Yes), Sub(f) f.Close())
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM Comanda WHERE Id_Conta = 1")))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM Comanda WHERE Id_Conta = 2")))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J30_contas_desativadas_lista_reativa_e_renomeia()
        Inicia()
        Try
            ' Account 1 joins Balcão (6) on the deactivated list, which shows them in id order.
            Sql("UPDATE Contas SET Desativada = -1 WHERE Id_Conta = 1")
            Menu("QuadroContasDesativadas_ToolStripMenuItem_Click")
            Dim quadro As frmQuadroDesativadas = Formularios.frmQuadroDesativadas
            Dim contas As ListView = Lista(quadro, "ListView1")
            Assert.Equal("1 6", String.Join(" ", contas.Items.Cast(Of ListViewItem).Select(Function(i) i.Name)))
            Assert.Equal(1, contas.Items("6").ImageIndex)

            ' Rename from the context menu: the text box takes the new name and saves it on leaving.
            Seleciona(contas, 6)
            Dim contexto As ContextMenuStrip = quadro.ContextMenuStrip
            ' Opening is raised by hand with a fresh CancelEventArgs, so the menu's handler runs
            ' for the selected account without the menu being shown.
            Evento(quadro, "ContextMenuStrip1_Opening", New ComponentModel.CancelEventArgs())
            contexto.Items("NomeConta_ToolStripTextBox").Text = "Balcão 2"
            ' LostFocus is raised directly, and this is where this board writes the typed name to
            ' the database.
            Evento(quadro, "NomeConta_ToolStripTextBox_LostFocus")
            Assert.Equal("Balcão 2", CStr(Valor("SELECT Nome FROM Contas WHERE Id_Conta = 6")))

            ' Double-click reactivates after the confirmation (answered Yes).
            Seleciona(contas, 1)
            Tela.Responde(Sub() Evento(quadro, "ListView1_DoubleClick"), Tela.Botao(DialogResult.Yes))
            Assert.Equal(Global.Comanda.My.Resources.Resources.F36_MSG_CONF_ATIVAR_CONTA, Tela.Mensagens.Single)
            Assert.Equal(0, CInt(Valor("SELECT Desativada FROM Contas WHERE Id_Conta = 1")))
            ' After reactivation, account 1 leaves the list and the board records that an
            ' activation took place.
            Assert.Equal("6", String.Join(" ", contas.Items.Cast(Of ListViewItem).Select(Function(i) i.Name)))
            Assert.True(quadro.HouveAtivacao)
        Finally
            Fecha()
        End Try
    End Sub

    ''' <summary>"Alterar o nome da conta" on the boards' menus: the box comes back focused in the open menu, and the
    ''' name typed is written on Enter (Mono keeps the focus in the box, so it is never left).</summary>
    <Fact>
    Public Sub Nome_da_conta_digitado_no_menu_dos_quadros_grava_com_Enter()
        Inicia()
        Try
            Menu("ComandaOperador_ToolStripMenuItem_Click")
            ' Account 2 is renamed on the operator board and account 3 on João's board; both names
            ' are checked together in the database at the end.
            Renomeia(Formularios.frmQuadroContas, Lista(Formularios.frmQuadroContas, "ListView1"), 2, "Janela")
            Formularios.frmQuadroContas.Close()
            Menu("ComandaGarconContas_ToolStripMenuItem_Click")
            Dim quadro As frmQuadroGarcomContas = Formularios.frmQuadroGarcomContas
            Lista(quadro, "ListView1").Items(0).Selected = True
            Evento(quadro, "ListView1_Click")
            Renomeia(quadro, Lista(quadro, "ListView2"), 3, "Varanda")
            Assert.Equal("Janela Varanda", CStr(Valor("SELECT Nome FROM Contas WHERE Id_Conta = 2")) & " " & CStr(Valor("SELECT Nome FROM Contas WHERE Id_Conta = 3")))
        Finally
            Fecha()
        End Try
    End Sub

    ''' <summary>Enter on the untouched name, then Esc on a typed one, close the menu and write nothing; Enter on a typed one saves it.</summary>
    Private Shared Sub Renomeia(ByVal quadro As Form, ByVal lista As ListView, ByVal idConta As Integer, ByVal nome As String)
        ' The current list text is the name that every pass except the last must leave in place.
        Dim antigo As String = lista.Items(idConta.ToString).Text
        Dim passo As Integer = 0
        ' Pass 0 presses Enter on the untouched name, pass 1 types the new name and presses Esc,
        ' and pass 2 types it and presses Enter; only pass 2 may change the name.
        For Each tecla As Keys In {Keys.Enter, Keys.Escape, Keys.Enter}
            Seleciona(lista, idConta)
            Dim menu As ContextMenuStrip = lista.ContextMenuStrip
            ' The menu is shown for real, unlike in J30, so the item's click can bring the box up
            ' focused inside the open menu.
            menu.Show(lista, Point.Empty)
            CType(menu.Items("NomeConta_ToolStripMenuItem"), ToolStripMenuItem).PerformClick()
            Application.DoEvents()
            Dim caixa As ToolStripTextBox = CType(menu.Items("NomeConta_ToolStripTextBox"), ToolStripTextBox)
            ' Each pass starts with the box showing the stored name, so an earlier Enter or Esc
            ' must not have written anything.
            Assert.True(menu.Visible AndAlso caixa.Focused)
            Assert.Equal(antigo, caixa.Text)
            If passo = 2 Then
                ' A refresh while the box is open drops the rows above this account from the list.
                Sql("UPDATE Contas SET Ocultar = -1 WHERE Id_Conta < @Id", "@Id", idConta)
                ' CallByName makes a late-bound call to the board's RefrescaContas with argument
                ' 0, since the board is known here only as Form.
                CallByName(quadro, "RefrescaContas", CallType.Method, 0)
            End If
            If passo > 0 Then caixa.Text = nome
            ' KeyDown is raised with this pass's key; whatever the key, the menu must be closed
            ' afterwards.
            Tela.Responde(Sub() Evento(quadro, "NomeConta_ToolStripTextBox_KeyDown", New KeyEventArgs(tecla)))
            Assert.False(menu.Visible)
            ' Even after the refresh hid the rows above it, the account's own item must carry the
            ' new name.
            Assert.Equal(If(passo = 2, nome, antigo), lista.Items(idConta.ToString).Text)
            passo += 1
        Next
    End Sub

    <Fact>
    Public Sub J90_timers_do_quadro_refrescam_alertam_e_fecham()
        Inicia()
        Try
            ' The board's timers take their periods from Parametros row 1; the values are set
            ' small so the test can wait them out.
            Sql("UPDATE Parametros SET TempoRefrescarContas = 1, TempoQuadroMesasAberto = 3, TempoAlertaContaSemMov = 5 WHERE Id = 1")
            ' Account 2 had its last order 30 minutes ago.
            Sql("INSERT INTO Comanda (Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data, Id_Garcom) VALUES ('', 2, 1, 1, 6.5, @Data, 1)", "@Data", Now.AddMinutes(-30))
            Menu("SelecaoGarcomCodigo_ToolStripMenuItem_Click")
            Dim teclado As frmSelecaoGarcom = Formularios.frmSelecaoGarcom
            ' Waiter 1 is typed and accepted, which opens his accounts board with its timers
            ' running.
            Tela.Controle(Of TextBox)(teclado, "CodigoGarcom_TextBox").Text = "1"
            Tela.Controle(Of Button)(teclado, "Aceitar_Button").PerformClick()
            Dim quadro As frmQuadroContas = Formularios.frmQuadroContas
            Dim contas As ListView = Lista(quadro, "ListView1")
            ' Just after opening, account 2 shows as open and is not yet flagged as idle.
            Assert.Equal("aberta", contas.Items("2").ImageKey)

            ' Account 8 is added after the board loaded, so it can appear only through a timed
            ' reload, and it is expected as closed.
            Sql("INSERT INTO Contas (Id_Conta, Nome, TaxaServico) VALUES (8, 'Mesa 08', 10)")
            ' The pointer is left off the board (Mono keeps sending MouseMove to a list under a resting
            ' pointer, and mouse moves postpone the automatic close).
            Cursor.Position = New Point(0, 0)
            ' 1.6 seconds leaves room for the refresh set to 1 to have fired at least once.
            Tela.Responde(Sub() Espera(1.6))
            ' Timer1 reloaded the board and marked the idle account.
            Assert.Equal("fechada", contas.Items("8").ImageKey)
            Assert.Equal("alerta", contas.Items("2").ImageKey)
            ' Timer3 closes the board after TempoQuadroMesasAberto seconds without use.
            Tela.Responde(Sub() Espera(3))
            ' About 4.6 seconds have now passed since the board was last used, past the 3 set for
            ' closing, and the keypad must be enabled again once its board is gone.
            Assert.False(quadro.Created)
            Assert.True(teclado.Enabled)
            Assert.Empty(Tela.Mensagens)
        Finally
            Fecha()
        End Try
    End Sub

    Private Shared Sub Espera(ByVal segundos As Double)
        ' Messages are pumped until the deadline rather than sleeping in one call: WinForms timers
        ' tick only through the message loop, so a single Sleep would keep them from firing. The
        ' 20 ms sleep keeps the loop from running flat out.
        Dim limite As Date = Now.AddSeconds(segundos)
        Do Until Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    <Fact>
    Public Sub J92_quadro_sensivel_ao_toque_vai_do_garcom_ao_produto_e_reativa_conta()
        Inicia()
        Try
            ' Mesa 02 is deactivated so that it starts off the touch board and comes back through
            ' Ativar conta.
            Sql("UPDATE Contas SET Desativada = -1 WHERE Id_Conta = 2")
            ' Nothing in the program opens the touch board: it is shown as a plain child window.
            Dim toque As New frmQuadroSensivelToque
            ' The touch board is made a child of the main window that Inicia started.
            toque.MdiParent = Formularios.MDIParent1
            toque.Show()
            Application.DoEvents()

            ' Lists the buttons of a flow panel in display order; panels 1 to 4 hold waiters,
            ' accounts, groups and products.
            Dim Botoes = Function(painel As String) Tela.Controle(Of FlowLayoutPanel)(toque, painel).Controls.OfType(Of Button).ToList
            Assert.Equal({"João", "Maria"}, Botoes("FlowLayoutPanel1").Select(Function(b) b.Text).ToArray)
            ' Maria's button fills the accounts panel; Oculta is listed here although hidden on
            ' the other boards, while Balcão (deactivated) and 100001 are not.
            Botoes("FlowLayoutPanel1")(1).PerformClick()
            ' The return button, then the active accounts of the range 1..60 in name order.
            Assert.Equal({"Retornar", "Mesa 01", "Mesa 03", "Mesa 04", "Mesa 05", "Oculta"}, Botoes("FlowLayoutPanel2").Select(Function(b) b.Text).ToArray)

            ' "Ativar conta" opens the deactivated accounts; reactivating one puts it on the board.
            Tela.Responde(Sub() Tela.Controle(Of Button)(toque, "AtivarCta_Button").PerformClick(),
                          Sub(f)
                              ' Account 2 is selected on the deactivated-accounts window. The
                              ' double-click is posted with BeginInvoke so it runs from the
                              ' message loop after this answer returns; its confirmation is
                              ' answered Yes by the next handler, and then the window is closed.
                              Seleciona(Lista(f, "ListView1"), 2)
                              f.BeginInvoke(New Action(Sub()
                                                           Evento(f, "ListView1_DoubleClick")
                                                           f.Close()
                                                       End Sub))
                          End Sub, Tela.Botao(DialogResult.Yes))
            Assert.Contains("Mesa 02", Botoes("FlowLayoutPanel2").Select(Function(b) b.Text))

            ' Mesa 03, group Bebidas and product Refrigerante are chosen in turn; the board then
            ' shows the product with its unit and carries account 3's 12.5 rate.
            Botoes("FlowLayoutPanel2").First(Function(b) b.Text = "Mesa 03").PerformClick()
            Botoes("FlowLayoutPanel3").First(Function(b) b.Text = "Bebidas").PerformClick()
            Botoes("FlowLayoutPanel4").First(Function(b) b.Text = "Refrigerante").PerformClick()
            Assert.StartsWith("Refrigerante (UN)", Tela.Controle(Of Label)(toque, "Produto_Label").Text)
            Assert.Equal("Mesa 03", Tela.Controle(Of Label)(toque, "Mesa_Label").Text)
            Assert.Equal(12.5F, CSng(Campo(toque, "mg_taxaservico")))
        Finally
            Fecha()
        End Try
    End Sub

End Class
