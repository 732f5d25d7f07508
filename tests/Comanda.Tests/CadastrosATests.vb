Imports System.Reflection

''' <summary>
''' J07–J13: the registration screens (contas, produtos, receitas, garçons, locais, grupos, observações).
''' Each screen is opened the way MDIParent1's menu handler opens it, on a fresh database, and driven
''' through its own buttons; the rows are then read back from the database.
''' </summary>
Public Class CadastrosATests

    ''' <summary>
    ''' Starts the program on an empty folder and logs in (admin), as a new user does. A test of other
    ''' rights then sets the session's level and role (gidNivel, gidPapel) as Login does.
    ''' </summary>
    Private Shared Function Inicia(Optional ByVal nivel As Integer = 0, Optional ByVal papel As Integer = 1) As MDIParent1
        ' PastaVazia disposes any windows a failed test left open, resets the session user and
        ' points XDG_DATA_HOME at a new empty temp folder. Entra then shows the main window and
        ' answers its login dialog with admin/admin.
        AmbienteTeste.PastaVazia()
        Dim janela As MDIParent1 = AmbienteTeste.Entra()
        ' Messages raised during start and login are dropped, so each test's asserts on
        ' Tela.Mensagens count only what its own screens showed.
        Tela.Mensagens.Clear()
        ' Rights are set after Entra because the login sets gidNivel and gidPapel itself and would
        ' overwrite earlier values. The defaults 0 and 1 are the same values PastaVazia gives a
        ' fresh start.
        m_Inicial.gidNivel = nivel
        m_Inicial.gidPapel = papel
        Return janela
    End Function

    ''' <summary>Runs the Cadastros menu item and returns the screen it opened, after its Load and Shown.</summary>
    Private Shared Function Abre(Of T As Form)(ByVal item As ToolStripMenuItem) As T
        ' The click runs inside Tela.Responde so any message box raised by the screen's Load or
        ' Shown is answered instead of blocking the test thread. DoEvents lets those events run
        ' before the lookup below.
        Tela.Responde(Sub()
                          item.PerformClick()
                          Application.DoEvents()
                      End Sub)
        ' Single fails the test if the item opened no screen of type T, or if a second one of that
        ' type is open.
        Return Application.OpenForms.OfType(Of T).Single
    End Function

    ''' <summary>Closes the main window and so the screens ("save?" No, "close the open windows?" Yes).</summary>
    Private Shared Sub Fecha()
        ' The session goes back to the fresh-start values before closing, whatever rights the test
        ' set through Inicia.
        m_Inicial.gidNivel = 0
        m_Inicial.gidPapel = 1
        FechaSemSalvar()
    End Sub

    ''' <summary>Runs a button of the navigator and answers its message boxes (Yes / OK unless given).</summary>
    Private Shared Sub Clica(ByVal botao As ToolStripItem, ByVal ParamArray respostas() As Action(Of Form))
        ' The button is clicked inside Responde so each message box it raises is answered, in
        ' order, by the actions given. DoEvents lets handlers queued by the click finish before
        ' the test reads the database.
        Tela.Responde(Sub()
                          botao.PerformClick()
                          Application.DoEvents()
                      End Sub, respostas)
    End Sub

    ''' <summary>
    ''' Clicks a line of a screen's list as the user does (its ListView1_Click handler) and answers its
    ''' message boxes (Yes / OK unless given).
    ''' </summary>
    Private Shared Sub ClicaNaLista(ByVal f As Form, ByVal lista As ListView, ByVal texto As String, ByVal ParamArray respostas() As Action(Of Form))
        ' Single requires exactly one line with this text, so an absent or duplicated name fails
        ' here instead of acting on another record.
        Dim item As ListViewItem = lista.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = texto)
        ' The line is selected first, as a real click does before the Click event fires, so the
        ' handler finds it as the selected item.
        item.Selected = True
        ' A ListView has no PerformClick, so the form's private ListView1_Click is called by
        ' reflection with the list as sender and Privado as the binding flags. An exception in the
        ' handler surfaces wrapped in a TargetInvocationException.
        Tela.Responde(Sub() f.GetType.GetMethod("ListView1_Click", Privado).Invoke(f, {lista, EventArgs.Empty}), respostas)
    End Sub

    ''' <summary>Answers a text prompt (the VB InputBox): types the text and accepts.</summary>
    Private Shared Function Digita(ByVal texto As String) As Action(Of Form)
        ' The returned action answers one dialog: it fills the dialog's first text box and
        ' accepts.
        Return Sub(f)
                   Todos(f).OfType(Of TextBox).First.Text = texto
                   ' The accept button is found by its DialogResult, not its caption. When there
                   ' is none, setting the form's DialogResult to OK closes the modal prompt with
                   ' the same result.
                   Dim ok As Button = Todos(f).OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK)
                   If ok IsNot Nothing Then ok.PerformClick() Else f.DialogResult = DialogResult.OK
               End Sub
    End Function

    <Fact>
    Public Sub J07_conta_incluida_com_os_padroes_e_achada_pelo_ocupante()
        ' The accounts screen opens on the database Inicia just deployed, so the first account
        ' saved gets Id 1.
        Dim principal As MDIParent1 = Inicia()
        Dim f As frmCadastroContas = Abre(Of frmCadastroContas)(principal.CadastroContas_ToolStripMenuItem)
        Try
            ' After Incluir only the occupant is typed. The name "Mesa 01" and the service rate 10
            ' that the assert reads come from the screen's own defaults for a new account.
            Clica(f.BindingNavigatorAddNewItem)
            f.Ocupante.Text = "Ana"
            Clica(f.BindingNavigatorSaveItem)
            ' The three columns are joined with "|" so a failure shows the whole row. Nome "Mesa
            ' 01", Ocupante "Ana" and TaxaServico 10 give "Mesa 01|Ana|10".
            Assert.Equal("Mesa 01|Ana|10", String.Join("|", Valor("SELECT Nome FROM Contas WHERE Id_Conta = @Id", "@Id", 1),
                                                       Valor("SELECT Ocupante FROM Contas WHERE Id_Conta = @Id", "@Id", 1),
                                                       Valor("SELECT TaxaServico FROM Contas WHERE Id_Conta = @Id", "@Id", 1)))

            ' The search button opens a text prompt, which Digita answers with "Ana". The screen
            ' then shows the account with that occupant, so its Codigo box reads 1.
            Clica(f.BindingNavigatorBusca, Digita("Ana"))
            Assert.Equal("1", f.Codigo.Text)
            ' Neither the save nor the search may have shown any message box.
            Assert.Empty(Tela.Mensagens)
        Finally
            ' Fecha runs in Finally so a failed assert still closes the windows, and no default
            ' form instance carries over to the next test.
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J08_produto_incluido_aparece_no_filtro_do_seu_grupo()
        Dim principal As MDIParent1 = Inicia()
        ' Both groups are written before the screen opens, so its Load already lists them. The
        ' product saved below is expected in group 1, the first one.
        Sql("INSERT INTO Grupos (Id_Grupo, Grupo) VALUES (@Id, @Grupo)", "@Id", 1, "@Grupo", "Bebidas")
        Sql("INSERT INTO Grupos (Id_Grupo, Grupo) VALUES (@Id, @Grupo)", "@Id", 2, "@Grupo", "Comidas")
        Dim f As frmCadastroProdutos = Abre(Of frmCadastroProdutos)(principal.CadastroProdutos_ToolStripMenuItem)
        Try
            Clica(f.BindingNavigatorAddNewItem)
            f.Nome.Text = "Café"
            ' The price is typed with a decimal comma, which the pt-BR culture set by PastaVazia
            ' reads as 4.5.
            f.Preco.Text = "4,50"
            Clica(f.BindingNavigatorSaveItem)
            ' CDec brings whatever numeric type the provider returns to Decimal before comparing
            ' it with 4.5D.
            Assert.Equal(4.5D, CDec(Valor("SELECT Preco FROM Produtos WHERE Nome = @Nome", "@Nome", "Café")))
            Assert.Equal(1, CInt(Valor("SELECT Id_Grupo FROM Produtos WHERE Nome = @Nome", "@Nome", "Café")))

            ' Filter by group: the second group leaves the list empty, the first brings the product back.
            For Each grupo As Integer In {2, 1}
                ' g copies the loop variable so the lambda below keeps this pass's group.
                Dim g As Integer = grupo
                ' The filter button opens a dialog; the answer picks the group by value in its
                ' combo box and accepts.
                Clica(f.BindingNavigatorFiltro, Sub(d)
                                                     Tela.Controle(Of ComboBox)(d, "Grupo_ComboBox").SelectedValue = g
                                                     Tela.Controle(Of Button)(d, "Aceitar_Button").PerformClick()
                                                 End Sub)
                ' Group 2 holds no product, so the list must be empty; group 1 brings back exactly
                ' "Café".
                Assert.Equal(If(g = 1, New String() {"Café"}, New String() {}), f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
            Next
            Assert.Empty(Tela.Mensagens)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J09_receita_gravada_transferida_e_excluida_limpa_a_marca()
        ' Novo deploys the settings and the database without a login, because this screen is built
        ' directly and not through a menu.
        AmbienteTeste.Novo()
        ' The product the recipe belongs to; its Id 1 matches the f.Id_Produto set below.
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Preco) VALUES (@Id, @Nome, @Preco)", "@Id", 1, "@Nome", "Café", "@Preco", 4)
        ' The screen is handed a connection object that is closed here, not an open one.
        Dim cn As Object = AmbienteTeste.Conexao()
        cn.Close()
        ' The connection, product Id and name are set before Show, so the form's Load already has
        ' them.
        Dim f As New frmReceitas
        f.ConexaoDB = cn
        f.Id_Produto = 1
        f.NomeProduto = "Café"
        Tela.Responde(Sub()
                          f.Show()
                          Application.DoEvents()
                      End Sub)
        Try
            Clica(f.BindingNavigatorAddNewItem)
            f.RichTextBox1.Text = "Moer na hora."
            ' Saving writes the text into Produtos.Receita and sets TemReceita, and both are read
            ' back below.
            Clica(f.BindingNavigatorSaveItem)
            Assert.Equal("Moer na hora.", Valor("SELECT Receita FROM Produtos WHERE Id_Produto = @Id", "@Id", 1))
            Assert.True(CBool(Valor("SELECT TemReceita FROM Produtos WHERE Id_Produto = @Id", "@Id", 1)))

            ' The transfer asks for confirmation, answered Yes, and its last message must end with
            ' the success phrase.
            Clica(f.TransfereReceitas_ToolStripButton, Tela.Botao(DialogResult.Yes))
            Assert.EndsWith("foi processada com exito!", Tela.Mensagens.Last)
            Dim destino As Object = Nothing
            ' The recipes database is reached with the orders database's connection string, with
            ' the file name Pedidos.MDB replaced by Receitas.MDB.
            Assert.True(Conexao.AbreConexaoBancoDados(destino, True, m_Inicial.gsStrConexaoPedidos.Replace("Pedidos.MDB", "Receitas.MDB")))
            Try
                Assert.Equal("Moer na hora.", Oper_Dados.GetFirstColumn(destino, "SELECT Receita FROM Receitas WHERE Id_Produto = @Id", Nothing, "@Id", 1))
            Finally
                ' This second connection is closed in Finally, even when the assert on it fails.
                destino.Close()
            End Try

            ' Deleting the recipe also clears the product's "has a recipe" flag.
            Clica(f.BindingNavigatorDeleteItem, Tela.Botao(DialogResult.Yes))
            Assert.Null(Valor("SELECT Receita FROM Produtos WHERE Id_Produto = @Id", "@Id", 1))
            Assert.False(CBool(Valor("SELECT TemReceita FROM Produtos WHERE Id_Produto = @Id", "@Id", 1)))
        Finally
            ' This window was not opened under the main window through Fecha's path, so it is
            ' closed here directly.
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub J10_garcom_incluido_e_excluido_solta_o_usuario()
        ' The waiters' screen opens on a fresh database after an admin login.
        Dim principal As MDIParent1 = Inicia()
        Dim f As frmCadastroGarcons = Abre(Of frmCadastroGarcons)(principal.CadastroGarcons_ToolStripMenuItem)
        Try
            Clica(f.BindingNavigatorAddNewItem)
            f.Nome.Text = "Rui"
            Clica(f.BindingNavigatorSaveItem)
            ' Only the name was typed, so Sexo "M" and Id_Papel 4 are the defaults the screen
            ' gives a new waiter.
            Assert.Equal("M|4", String.Join("|", Valor("SELECT Sexo FROM Garcons WHERE Nome = @Nome", "@Nome", "Rui"),
                                            Valor("SELECT Id_Papel FROM Garcons WHERE Nome = @Nome", "@Nome", "Rui")))
            ' The new waiter is linked to user 1, so the delete below can be shown to clear that
            ' link.
            Dim id As Integer = CInt(Valor("SELECT Id_Garcom FROM Garcons WHERE Nome = @Nome", "@Nome", "Rui"))
            Sql("UPDATE Usuarios SET Id_Garcom = @Id WHERE Id_Usuario = @Usuario", "@Id", id, "@Usuario", 1)

            ' The line is clicked first so that Delete acts on Rui's record.
            ClicaNaLista(f, f.ListView1, "Rui")
            Clica(f.BindingNavigatorDeleteItem, Tela.Botao(DialogResult.Yes))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM Garcons WHERE Id_Garcom = @Id", "@Id", id)))
            ' After the delete, user 1 keeps no waiter: Id_Garcom reads 0.
            Assert.Equal(0, CInt(Valor("SELECT Id_Garcom FROM Usuarios WHERE Id_Usuario = @Usuario", "@Usuario", 1)))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J11_local_incluido_com_a_impressora_do_computador_e_excluido()
        Dim principal As MDIParent1 = Inicia()
        Dim f As frmCadastroLocais = Abre(Of frmCadastroLocais)(principal.CadastroLocais_ToolStripMenuItem)
        Try
            Clica(f.BindingNavigatorAddNewItem)
            ' The code Incluir assigns is read from the box, because the database already holds
            ' places (COZINHA, CAIXA) and the test does not fix the new Id.
            Dim id As Integer = CInt(f.Codigo.Text)
            f.Nome.Text = "Bar"
            ' The Monitor option is stored as OndeEnviarPedido 1. Id_ReplicarPedido stays 0, as
            ' the assert reads.
            f.Monitor_RadioButton.Checked = True
            Clica(f.BindingNavigatorSaveItem)
            Assert.Equal("Bar|1|0", String.Join("|", Valor("SELECT Nome FROM Locais WHERE Id_Local = @Id", "@Id", id),
                                                Valor("SELECT OndeEnviarPedido FROM Locais WHERE Id_Local = @Id", "@Id", id),
                                                Valor("SELECT Id_ReplicarPedido FROM Locais WHERE Id_Local = @Id", "@Id", id)))
            ' Saving a place also adds a LocalTerminal row for this computer (gidComputador) with
            ' a paper width of 314.
            Assert.Equal(314, CInt(Valor("SELECT LarguraPapel FROM LocalTerminal WHERE Id_Terminal = @T AND Id_Local = @Id", "@T", m_Inicial.gidComputador, "@Id", id)))

            ClicaNaLista(f, f.ListView1, "Bar")
            Clica(f.BindingNavigatorDeleteItem, Tela.Botao(DialogResult.Yes))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM Locais WHERE Id_Local = @Id", "@Id", id)))
            ' The delete confirmation is the only message; its text ends with the place's name
            ' after CR LF and LF.
            Assert.Equal({"Deseja excluir este registro?" & vbCrLf & vbLf & "Bar"}, Tela.Mensagens)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J12_grupo_incluido_pode_ser_excluido_na_mesma_sessao()
        Dim principal As MDIParent1 = Inicia()
        Dim f As frmCadastroGrupos = Abre(Of frmCadastroGrupos)(principal.CadastroGrupos_ToolStripMenuItem)
        Try
            Clica(f.BindingNavigatorAddNewItem)
            ' The new row is edited in the grid at BindingSource1.Position, the current row after
            ' Incluir; IndexCol.grupo selects the column.
            f.DataGridView1.Rows(f.BindingSource1.Position).Cells(frmCadastroGrupos.IndexCol.grupo).Value = "Bebidas"
            Clica(f.BindingNavigatorSaveItem)
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM Grupos WHERE Grupo = @Grupo", "@Grupo", "Bebidas")))

            ' Find locates the saved row by its Grupo column and moves there, so the delete acts
            ' on a row added in this same session.
            f.BindingSource1.Position = f.BindingSource1.Find("Grupo", "Bebidas")
            Clica(f.BindingNavigatorDeleteItem, Tela.Botao(DialogResult.Yes))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM Grupos WHERE Grupo = @Grupo", "@Grupo", "Bebidas")))
            Assert.Equal({"Deseja excluir este registro?" & vbCrLf & vbLf & "Bebidas"}, Tela.Mensagens)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J13_observacao_em_branco_tem_a_mensagem_do_programa_e_preenchida_e_gravada()
        Dim principal As MDIParent1 = Inicia()
        Sql("INSERT INTO Grupos (Id_Grupo, Grupo) VALUES (@Id, @Grupo)", "@Id", 1, "@Grupo", "Bebidas")
        Dim f As frmCadastroObs = Abre(Of frmCadastroObs)(principal.CadastroObsPedidos_ToolStripMenuItem)
        Try
            Clica(f.BindingNavigatorAddNewItem)
            ' Saving the new, blank row must show the screen's message and write nothing.
            Clica(f.BindingNavigatorSaveItem)
            Assert.Equal({"A descrição da observação não pode ficar em branco."}, Tela.Mensagens)
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM Obs_Pedidos")))

            ' The note filled in then is saved.
            f.Observacao.Text = "Sem gelo"
            ' SelectedValue 1 picks the group inserted above.
            f.Grupos_ComboBox.SelectedValue = 1
            Clica(f.BindingNavigatorSaveItem)
            Assert.Equal(1, CInt(Valor("SELECT Id_Grupo FROM Obs_Pedidos WHERE Obs = @Obs", "@Obs", "Sem gelo")))
            ' The second save added no message, so only the earlier blank-text message remains.
            Assert.Single(Tela.Mensagens)
        Finally
            Fecha()
        End Try
    End Sub

    ''' <summary>
    ''' Incluir right after a save starts on the new, empty row, and what the user then types lands
    ''' there alone (contas, produtos, clientes).
    ''' </summary>
    <Fact>
    Public Sub Incluir_comeca_num_registro_novo_em_contas_produtos_e_clientes()
        ' Three screens stay open at once. Abre finds each by its type, so they do not collide.
        Dim principal As MDIParent1 = Inicia()
        Dim contas As frmCadastroContas = Abre(Of frmCadastroContas)(principal.CadastroContas_ToolStripMenuItem)
        Dim produtos As frmCadastroProdutos = Abre(Of frmCadastroProdutos)(principal.CadastroProdutos_ToolStripMenuItem)
        Dim clientes As frmCadastroClientes = Abre(Of frmCadastroClientes)(principal.CadastroDeClientes_ToolStripMenuItem)
        Try
            ' Each text is typed into its box, after what the box already shows.
            For Each ocupante As String In {"Joao Silva", "Maria Souza"}
                Clica(contas.BindingNavigatorAddNewItem)
                ' The text is appended to what the box shows after Incluir. If the box still
                ' showed the last record, the stored occupant would read "Joao SilvaMaria Souza"
                ' and the assert would fail.
                contas.Ocupante.Text &= ocupante
                Clica(contas.BindingNavigatorSaveItem)
            Next
            ' GROUP_CONCAT over a subquery ordered by Id_Conta joins the occupants in the order
            ' they were saved.
            Assert.Equal("Joao Silva|Maria Souza", Valor("SELECT GROUP_CONCAT(Ocupante, '|') FROM (SELECT Ocupante FROM Contas ORDER BY Id_Conta)"))

            Clica(produtos.BindingNavigatorAddNewItem)
            produtos.Nome.Text = "Café"
            produtos.CodigoBarra.Text = "7891000"
            ' The first product also fills in the barcode and the icon. The second, given only a
            ' name, must store neither: IFNULL turns NULL into '', so "Chá||" stands for two empty
            ' fields.
            produtos.Icone_Produto.Text = "cafe.ico"
            Clica(produtos.BindingNavigatorSaveItem)
            Clica(produtos.BindingNavigatorAddNewItem)
            produtos.Nome.Text &= "Chá"
            Clica(produtos.BindingNavigatorSaveItem)
            Assert.Equal("Café|7891000|cafe.ico|Chá||", Valor("SELECT GROUP_CONCAT(Nome || '|' || IFNULL(CodigoBarra, '') || '|' || IFNULL(Icone_Produto, ''), '|') FROM (SELECT * FROM Produtos ORDER BY Id_Produto)"))

            For Each c As String() In {New String() {"101", "Maria Teste"}, New String() {"102", "Joao Teste"}}
                Clica(clientes.BindingNavigatorAddNewItem)
                ' Focus moves to each box before typing, as a user tabbing through the screen
                ' does, and the text is appended.
                clientes.Codigo.Focus()
                clientes.Codigo.Text &= c(0)
                clientes.Nome.Focus()
                clientes.Nome.Text &= c(1)
                Clica(clientes.BindingNavigatorSaveItem)
            Next
            ' Ordered by Codigo, 101 comes before 102.
            Assert.Equal("101|Maria Teste|102|Joao Teste", Valor("SELECT GROUP_CONCAT(Codigo || '|' || Nome, '|') FROM (SELECT Codigo, Nome FROM Clientes ORDER BY Codigo)"))
            Assert.Empty(Tela.Mensagens)
        Finally
            Fecha()
        End Try
    End Sub

    ''' <summary>
    ''' Salvar with no name shows the screen's own message and stores nothing; the name typed then is
    ''' saved with the new record (locais, itens de caixa).
    ''' </summary>
    <Fact>
    Public Sub Nome_em_branco_tem_a_mensagem_e_o_nome_digitado_depois_e_gravado_em_locais_e_itens_de_caixa()
        Dim principal As MDIParent1 = Inicia()
        Dim locais As frmCadastroLocais = Abre(Of frmCadastroLocais)(principal.CadastroLocais_ToolStripMenuItem)
        Dim itens As frmCadastroItensCaixa = Abre(Of frmCadastroItensCaixa)(principal.ItensDeCaixa_ToolStripMenuItem)
        Try
            Clica(locais.BindingNavigatorAddNewItem)
            ' The code of the new place is taken before the failed save, so both asserts look up
            ' the same Id.
            Dim id As Integer = CInt(locais.Codigo.Text)
            ' Saving with no name shows the message and writes nothing, so the count is 0.
            Clica(locais.BindingNavigatorSaveItem)
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM Locais WHERE Id_Local = @Id", "@Id", id)))
            locais.Nome.Text = "Bar"
            Clica(locais.BindingNavigatorSaveItem)
            Assert.Equal("Bar", Valor("SELECT Nome FROM Locais WHERE Id_Local = @Id", "@Id", id))

            Clica(itens.BindingNavigatorAddNewItem)
            Clica(itens.BindingNavigatorSaveItem)
            ' The new cash item is expected to get Id 7; nothing is stored under it until a name
            ' is typed.
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM ItensCaixa WHERE Id = @Id", "@Id", 7)))
            itens.Nome_TextBox.Text = "Ticket"
            Clica(itens.BindingNavigatorSaveItem)
            Assert.Equal("Ticket", Valor("SELECT Nome FROM ItensCaixa WHERE Id = @Id", "@Id", 7))
            ' Exactly two messages, in this order: the places screen's, then the cash items
            ' screen's.
            Assert.Equal({"A descrição do local não pode ficar em branco.", "A descrição não pode ficar em branco."}, Tela.Mensagens)
        Finally
            Fecha()
        End Try
    End Sub

    ''' <summary>
    ''' A record changed, then another line of the list clicked: "save?" Yes saves the change and the
    ''' line clicked is shown (itens de caixa, clientes, contas, garçons, locais, observações, produtos, usuários).
    ''' </summary>
    <Fact>
    Public Sub Clique_em_outro_registro_com_alteracao_salva_e_mostra_o_registro_clicado()
        Dim principal As MDIParent1 = Inicia()
        ' Each table gets two rows, so every screen has a second line to click.
        For Each comando As String In {"INSERT INTO Grupos (Id_Grupo, Grupo) VALUES (1, 'Bebidas')",
                                       "INSERT INTO Clientes (Id_Cliente, Codigo, Nome) VALUES (200001, '101', 'Ana'), (200002, '102', 'Bia')",
                                       "INSERT INTO Contas (Id_Conta, Nome) VALUES (1, 'Mesa 01'), (2, 'Mesa 02')",
                                       "INSERT INTO Garcons (Id_Garcom, Nome, Id_Papel, Sexo) VALUES (1, 'Rui', 4, 'M'), (2, 'Ana', 4, 'F')",
                                       "INSERT INTO Obs_Pedidos (Id_Obs, Id_Grupo, Obs) VALUES (1, 1, 'Sem gelo'), (2, 1, 'Com gelo')",
                                       "INSERT INTO Produtos (Id_Produto, Nome, Preco, Id_Grupo, Id_Local, Id_Un, Aliquota) VALUES (1, 'Café', 4, 1, 1, 0, 'NN'), (2, 'Chá', 3, 1, 1, 0, 'NN')"}
            Sql(comando)
        Next
        ' On each screen a line is clicked, its name typed over, another line clicked and Yes answered.
        Dim confere = Sub(f As Form, nome As TextBox, linha As String, novo As String, clicada As String, gravado As String)
                          ' confere clicks a line, types over the name box, moves focus to the
                          ' list as a user would, then clicks another line and answers Yes to
                          ' "save?".
                          Dim lista As ListView = Tela.Controle(Of ListView)(f, "ListView1")
                          ClicaNaLista(f, lista, linha)
                          nome.Focus()
                          nome.Text = novo
                          ' Focus leaves the name box before the second click, as it does when the
                          ' user clicks the list.
                          lista.Focus()
                          ClicaNaLista(f, lista, clicada, Tela.Botao(DialogResult.Yes))
                          ' The row of the first line now holds the new text. For example, Cliente
                          ' 200001 reads "Ana Maria" after Bia's line was clicked.
                          Assert.Equal(novo, Valor(gravado))
                          ' The box then shows the clicked line's record; in that example, "Bia".
                          Assert.Equal(clicada, nome.Text)
                      End Sub
        Try
            Dim itens As frmCadastroItensCaixa = Abre(Of frmCadastroItensCaixa)(principal.ItensDeCaixa_ToolStripMenuItem)
            ' "Cheque" and "Desconto" are rows already in the database; Cheque has Id 4.
            confere(itens, itens.Nome_TextBox, "Cheque", "Cheques", "Desconto", "SELECT Nome FROM ItensCaixa WHERE Id = 4")
            Dim clientes As frmCadastroClientes = Abre(Of frmCadastroClientes)(principal.CadastroDeClientes_ToolStripMenuItem)
            confere(clientes, clientes.Nome, "Ana", "Ana Maria", "Bia", "SELECT Nome FROM Clientes WHERE Id_Cliente = 200001")
            Dim contas As frmCadastroContas = Abre(Of frmCadastroContas)(principal.CadastroContas_ToolStripMenuItem)
            confere(contas, contas.Nome, "Mesa 01", "Mesa 01A", "Mesa 02", "SELECT Nome FROM Contas WHERE Id_Conta = 1")
            Dim garcons As frmCadastroGarcons = Abre(Of frmCadastroGarcons)(principal.CadastroGarcons_ToolStripMenuItem)
            confere(garcons, garcons.Nome, "Rui", "Rui Costa", "Ana", "SELECT Nome FROM Garcons WHERE Id_Garcom = 1")
            Dim locais As frmCadastroLocais = Abre(Of frmCadastroLocais)(principal.CadastroLocais_ToolStripMenuItem)
            ' COZINHA and CAIXA are also already in the database, and COZINHA has Id_Local 1.
            confere(locais, locais.Nome, "COZINHA", "COZINHA 1", "CAIXA", "SELECT Nome FROM Locais WHERE Id_Local = 1")
            Dim obs As frmCadastroObs = Abre(Of frmCadastroObs)(principal.CadastroObsPedidos_ToolStripMenuItem)
            confere(obs, obs.Observacao, "Sem gelo", "Sem gelo e sem limão", "Com gelo", "SELECT Obs FROM Obs_Pedidos WHERE Id_Obs = 1")
            Dim produtos As frmCadastroProdutos = Abre(Of frmCadastroProdutos)(principal.CadastroProdutos_ToolStripMenuItem)
            confere(produtos, produtos.Nome, "Café", "Café expresso", "Chá", "SELECT Nome FROM Produtos WHERE Id_Produto = 1")
            Dim usuarios As frmCadastroUsuarios = Abre(Of frmCadastroUsuarios)(principal.CadastroUsuarios_ToolStripMenuItem)
            ' The second user's name is read from the database rather than written in the test;
            ' user 1 is listed as "Administrador".
            confere(usuarios, usuarios.Usuario, "Administrador", "Administrador Geral", CStr(Valor("SELECT Usuario FROM Usuarios WHERE Id_Usuario = 2")),
                    "SELECT Usuario FROM Usuarios WHERE Id_Usuario = 1")
            ' Each screen asked "save?" once, and nothing else.
            Assert.Equal(8, Tela.Mensagens.Count)
        Finally
            Fecha()
        End Try
    End Sub

    ''' <summary>
    ''' Yes to "save?" on closing, when the record was deleted behind the window so the save fails,
    ''' keeps the window and the edit (clientes, garçons, locais, observações,
    ''' produtos, usuários); when the save works, Yes saves and closes.
    ''' </summary>
    <Fact>
    Public Sub Sim_ao_fechar_com_a_gravacao_que_falha_mantem_a_janela_e_a_alteracao()
        Dim principal As MDIParent1 = Inicia()
        For Each comando As String In {"INSERT INTO Grupos (Id_Grupo, Grupo) VALUES (1, 'Bebidas')",
                                       "INSERT INTO Clientes (Id_Cliente, Codigo, Nome) VALUES (200001, '101', 'Maria')",
                                       "INSERT INTO Garcons (Id_Garcom, Nome, Id_Papel, Sexo) VALUES (1, 'Rui', 4, 'M')",
                                       "INSERT INTO Obs_Pedidos (Id_Obs, Id_Grupo, Obs) VALUES (1, 1, 'Sem gelo')",
                                       "INSERT INTO Produtos (Id_Produto, Nome, Preco, Id_Grupo, Id_Local, Id_Un, Aliquota) VALUES (1, 'Café', 4, 1, 1, 0, 'NN')"}
            Sql(comando)
        Next
        ' fechaCom closes a window inside Responde and answers its "save?" question with the given
        ' button.
        Dim fechaCom As Action(Of Form, DialogResult) = Sub(f, botao) Tela.Responde(Sub()
                                                                                      f.Close()
                                                                                      Application.DoEvents()
                                                                                  End Sub, Tela.Botao(botao))
        ' The line clicked is edited and its record deleted in the database; No then closes the screen.
        Dim confere As Action(Of Form, Control, String, String, String) =
            Sub(f, caixa, linha, texto, apaga)
                ' The line is clicked and edited, then its record is deleted behind the window.
                ' Yes therefore fails to save, and No afterwards closes the window without saving.
                ClicaNaLista(f, Tela.Controle(Of ListView)(f, "ListView1"), linha)
                caixa.Text = texto
                Sql(apaga)
                fechaCom(f, DialogResult.Yes)
                ' After the failed save the window is still open and keeps the edited text.
                Assert.False(f.IsDisposed)
                Assert.Equal(texto, caixa.Text)
                fechaCom(f, DialogResult.No)
                Assert.True(f.IsDisposed)
            End Sub
        Try
            Dim clientes As frmCadastroClientes = Abre(Of frmCadastroClientes)(principal.CadastroDeClientes_ToolStripMenuItem)
            ' Clientes holds only Maria, so the DELETE leaves nothing for the save to update.
            confere(clientes, clientes.Nome, "Maria", "Maria Souza", "DELETE FROM Clientes")
            Dim locais As frmCadastroLocais = Abre(Of frmCadastroLocais)(principal.CadastroLocais_ToolStripMenuItem)
            confere(locais, locais.Nome, "CAIXA", "Copa", "DELETE FROM Locais WHERE Nome = 'CAIXA'")
            Dim obs As frmCadastroObs = Abre(Of frmCadastroObs)(principal.CadastroObsPedidos_ToolStripMenuItem)
            confere(obs, obs.Observacao, "Sem gelo", "Com gelo", "DELETE FROM Obs_Pedidos")
            Dim produtos As frmCadastroProdutos = Abre(Of frmCadastroProdutos)(principal.CadastroProdutos_ToolStripMenuItem)
            confere(produtos, produtos.Nome, "Café", "Chá", "DELETE FROM Produtos")
            Dim usuarios As frmCadastroUsuarios = Abre(Of frmCadastroUsuarios)(principal.CadastroUsuarios_ToolStripMenuItem)
            ' Only user 2 is deleted; user 1, who is logged in, remains.
            confere(usuarios, usuarios.Usuario, CStr(Valor("SELECT Usuario FROM Usuarios WHERE Id_Usuario = 2")), "Maria Souza", "DELETE FROM Usuarios WHERE Id_Usuario = 2")

            ' With the record in place, Yes saves the edit and closes.
            Dim garcons As frmCadastroGarcons = Abre(Of frmCadastroGarcons)(principal.CadastroGarcons_ToolStripMenuItem)
            ' On the waiters' screen the record is still in place, so Yes must save "Rui Lima" and
            ' close the window.
            ClicaNaLista(garcons, garcons.ListView1, "Rui")
            garcons.Nome.Focus()
            garcons.Nome.Text = "Rui Lima"
            fechaCom(garcons, DialogResult.Yes)
            Assert.True(garcons.IsDisposed)
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM Garcons WHERE Nome = @Nome", "@Nome", "Rui Lima")))
            ' The earlier instance was disposed by that close, so the screen is opened again
            ' before its failing-save check.
            garcons = Abre(Of frmCadastroGarcons)(principal.CadastroGarcons_ToolStripMenuItem)
            confere(garcons, garcons.Nome, "Rui Lima", "Rui Souza", "DELETE FROM Garcons WHERE Nome = 'Rui Lima'")
        Finally
            Fecha()
        End Try
    End Sub

    ''' <summary>Locais and observações read their own permissions (1150, 1160), not the waiters' (1130).</summary>
    <Fact>
    Public Sub Locais_e_observacoes_seguem_suas_proprias_permissoes()
        ' Level 1 and role 3 are set after login, so the Permissao_Atividade rows for role 3 below
        ' decide what the screens allow.
        Dim principal As MDIParent1 = Inicia(nivel:=1, papel:=3)
        ' The waiters' add right is refused; the places' and observations' are granted.
        For Each p As Integer() In {New Integer() {1131, 0}, New Integer() {1151, -1}, New Integer() {1161, -1}}
            Sql("INSERT INTO Permissao_Atividade (Id_Papel, Id_Permissao, Permitido) VALUES (@Papel, @Permissao, @Permitido)",
                "@Papel", 3, "@Permissao", p(0), "@Permitido", p(1))
        Next
        Dim locais As frmCadastroLocais = Abre(Of frmCadastroLocais)(principal.CadastroLocais_ToolStripMenuItem)
        Dim obs As frmCadastroObs = Abre(Of frmCadastroObs)(principal.CadastroObsPedidos_ToolStripMenuItem)
        Try
            ' Both add buttons are enabled, so each screen read its own permission; the refused
            ' 1131 would have disabled them.
            Assert.True(locais.BindingNavigatorAddNewItem.Enabled)
            Assert.True(obs.BindingNavigatorAddNewItem.Enabled)
        Finally
            Fecha()
        End Try
    End Sub

End Class
