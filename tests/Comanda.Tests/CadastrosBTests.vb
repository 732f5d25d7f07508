Imports System.Reflection

''' <summary>
''' J33, J41, J55, J67–J72, J85: the registration screens of the administration menu, driven through
''' their own buttons and handlers as the menu opens them; and the lookup window (frmConsultaDiversos).
''' </summary>
Public Class CadastrosBTests

    ''' <summary>
    ''' A fresh database holds six items, so the one added gets Id 7 and Ordem 7 and shows as the
    ''' seventh list entry, index 6; the later count of 6 shows the delete also removed it from the
    ''' list.
    ''' </summary>
    <Fact>
    Public Sub ItensCaixa_inclui_altera_e_exclui_um_item()
        Novo()
        Dim f As New frmCadastroItensCaixa
        f.Show()
        Tela.Responde(Sub()
                          f.BindingNavigatorAddNewItem.PerformClick()
                          f.Nome_TextBox.Text = "Ticket"
                          f.BindingNavigatorSaveItem.PerformClick()
                      End Sub)
        ' Only the name was typed, so the stored Ordem 7 and SomarNoCaixa True were filled in when
        ' the record was saved.
        Assert.Equal("Ticket|7|True", Linha("SELECT Nome, Ordem, SomarNoCaixa FROM ItensCaixa WHERE Id = 7"))
        Assert.Equal("Ticket", f.ListView1.Items(6).Text)

        ' Escolhe loads record 7 into the fields before the check box changes, so the save updates
        ' that row instead of adding another.
        Tela.Responde(Sub()
                          Escolhe(f.ListView1, "Ticket")
                          f.ValeTroco_CheckBox.Checked = True
                          f.BindingNavigatorSaveItem.PerformClick()
                      End Sub)
        Assert.Equal("True", Linha("SELECT ValeTroco FROM ItensCaixa WHERE Id = 7"))

        ' The Yes answer confirms the deletion; without it the row would stay and the count would
        ' read 1.
        Tela.Responde(Sub()
                          Escolhe(f.ListView1, "Ticket")
                          f.BindingNavigatorDeleteItem.PerformClick()
                      End Sub, Tela.Botao(DialogResult.Yes))
        Assert.Equal("0", Linha("SELECT COUNT(*) FROM ItensCaixa WHERE Id = 7"))
        Assert.Equal(6, f.ListView1.Items.Count)
        Fecha(f)

        ' A user whose level hides the delete button: the Delete key deletes nothing either.
        m_Inicial.gidNivel = 2
        ' A new window is opened after the level changes, so it starts under level 2.
        f = New frmCadastroItensCaixa
        f.Show()
        ' Messages are cleared so the empty check below sees only what the Delete key caused.
        Tela.Mensagens.Clear()
        Tela.Responde(Sub()
                          f.ListView1.Items(0).Selected = True
                          ' Dispara calls the list's protected OnKeyDown directly, reaching its
                          ' key handling without a real keystroke.
                          Dispara(f.ListView1, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                      End Sub)
        Assert.Empty(Tela.Mensagens)
        Assert.Equal("6", Linha("SELECT COUNT(*) FROM ItensCaixa"))
        Fecha(f)
    End Sub

    ''' <summary>
    ''' Two CNPJs are typed, then two CPFs. The row keeps the second number of each, and one warning
    ''' is expected per document type.
    ''' </summary>
    <Fact>
    Public Sub Contribuinte_grava_so_os_digitos_e_avisa_uma_vez_do_CNPJ_ou_CPF_invalido()
        Novo()
        Dim f As New frmDadosContribuinte
        f.Show()
        Tela.Responde(Sub()
                          ' Each number is typed, then the field is left with a click on the next one.
                          For Each digitado As String In {"11222333000180", "11222333000181", "12345678900", "52998224725"}
                              ' The length picks the field: 14 characters go to CNPJ, 11 to CPF.
                              Dim campo As MaskedTextBox = If(digitado.Length = 14, f.CNPJ, f.CPF)
                              campo.Focus()
                              campo.Text = digitado
                              ' Clique moves the focus to I_Est the way a mouse does, so each
                              ' number is checked on leaving its field; setting Text alone does
                              ' not leave it.
                              Clique(f.I_Est)
                          Next
                          f.Fantasia.Text = "Bar do Teste"
                          f.CEP.Text = "01310100"
                          f.BindingNavigatorSaveItem.PerformClick()
                      End Sub)
        Assert.Equal({"CNPJ Inválido!", "CPF Inválido!"}, Tela.Mensagens.ToArray)
        ' The stored CNPJ, CPF and CEP hold digits only, with no mask characters.
        Assert.Equal("Bar do Teste|11222333000181|52998224725|01310100", Linha("SELECT Fantasia, CNPJ, CPF, CEP FROM Contribuinte WHERE Id = 1"))
        Fecha(f)
        ' A second window reads the record back from the database, so the CNPJ shown comes from
        ' storage and not from the first window.
        f = New frmDadosContribuinte
        f.Show()
        Assert.Equal("11222333000181", f.CNPJ.Text)
        Fecha(f)
    End Sub

    <Fact>
    Public Sub Contribuinte_exclusao_e_inclusao_sao_gravadas_e_a_gravacao_que_falha_fica_pendente()
        ' The fresh database has one Contribuinte row. It is deleted and saved, and a new one then
        ' gets Id 1.
        Novo()
        Dim f As New frmDadosContribuinte
        f.Show()
        Tela.Responde(Sub()
                          f.BindingNavigatorDeleteItem.PerformClick()
                          f.BindingNavigatorSaveItem.PerformClick()
                      End Sub, Tela.Botao(DialogResult.Yes))
        Assert.Equal("0", Linha("SELECT COUNT(*) FROM Contribuinte"))
        Tela.Responde(Sub()
                          f.BindingNavigatorAddNewItem.PerformClick()
                          f.Nome.Text = "Bar Novo"
                          f.BindingNavigatorSaveItem.PerformClick()
                      End Sub)
        Assert.Equal("1|Bar Novo", Linha("SELECT Id, Nome FROM Contribuinte"))

        ' The record is removed behind the window, so the saves fail: closing still asks about the edit,
        ' and Yes with a failed save keeps the window.
        Executa("DELETE FROM Contribuinte")
        Tela.Mensagens.Clear()
        Tela.Responde(Sub()
                          f.Fantasia.Text = "Bar do Teste"
                          f.BindingNavigatorSaveItem.PerformClick()
                          f.Close()
                      End Sub, Tela.Botao(DialogResult.OK), Tela.Botao(DialogResult.Yes))
        ' Three messages come from the failed save and the close. IsDisposed False shows that Yes
        ' with a failing save keeps the window, so Fecha closes it with No.
        Assert.Equal(3, Tela.Mensagens.Count)
        Assert.False(f.IsDisposed)
        Fecha(f)
    End Sub

    <Fact>
    Public Sub Unidades_uma_unidade_incluida_e_alterada_na_mesma_janela_e_excluida()
        Novo()
        ' The SQL selects Id_Un twice, the copy aliased pkAux and passed as the auxiliary key, so
        ' each row carries its loaded key next to the editable Id_Un.
        Dim f As frmTabelaGrade = Grade("Unidade_Medidas", String.Format("SELECT {0}, {0} As {1}, Unidade, Descricao FROM Unidade_Medidas ORDER BY {0}", "Id_Un", "pkAux"), {"Id_Un"}, {"pkAux"})
        Dim g As DataGridView = f.DataGridView1
        Tela.Responde(Sub()
                          f.BindingNavigatorAddNewItem.PerformClick()
                          ' The key is set by hand; 9 is unused in a fresh database, which the
                          ' later count of 0 after the delete relies on.
                          g.CurrentRow.Cells("Id_Un").Value = 9
                          g.CurrentRow.Cells("Unidade").Value = "CX"
                          g.CurrentRow.Cells("Descricao").Value = "Caixa"
                          f.BindingNavigatorSaveItem.PerformClick()
                          ' Posiciona finds the row by the key in its first column, so the same
                          ' unit is edited after the save wherever its row ends up.
                          Posiciona(f, 9)
                          g.CurrentRow.Cells("Descricao").Value = "Caixa grande"
                          f.BindingNavigatorSaveItem.PerformClick()
                      End Sub)
        Assert.Empty(Tela.Mensagens)
        Assert.Equal("CX|Caixa grande", Linha("SELECT Unidade, Descricao FROM Unidade_Medidas WHERE Id_Un = 9"))

        ' Two Yes answers, one per delete. Unit 9 is removed and saved, and unit 0 is refused with
        ' the message checked below.
        Tela.Responde(Sub()
                          Posiciona(f, 9)
                          f.BindingNavigatorDeleteItem.PerformClick()
                          f.BindingNavigatorSaveItem.PerformClick()
                          ' Unit 0 must stay: the stock test joins its products to Id_Un 0.
                          Posiciona(f, 0)
                          f.BindingNavigatorDeleteItem.PerformClick()
                      End Sub, Tela.Botao(DialogResult.Yes), Tela.Botao(DialogResult.Yes))
        Assert.Equal("0", Linha("SELECT COUNT(*) FROM Unidade_Medidas WHERE Id_Un = 9"))
        Assert.Equal(Global.Comanda.My.Resources.Resources.F45_MSG_NAO_POSSIVEL_EXCLUIR_ID_0_TAB_UNID, Tela.Mensagens.Last)

        ' A unit stored meanwhile under the same code: the save on closing fails, and the window stays with the new row.
        Executa("INSERT INTO Unidade_Medidas (Id_Un, Unidade, Descricao) VALUES (8, 'FD', 'Fardo')")
        ' The new row reuses key 8, which the row inserted above already holds. The grid keeps
        ' "PC" and the stored row keeps "Fardo".
        Tela.Responde(Sub()
                          f.BindingNavigatorAddNewItem.PerformClick()
                          g.CurrentRow.Cells("Id_Un").Value = 8
                          g.CurrentRow.Cells("Unidade").Value = "PC"
                          f.Close()
                      End Sub, Tela.Botao(DialogResult.Yes))
        Assert.False(f.IsDisposed)
        Assert.Equal("PC", g.CurrentRow.Cells("Unidade").Value)
        Assert.Equal("Fardo", Linha("SELECT Descricao FROM Unidade_Medidas WHERE Id_Un = 8"))
        Fecha(f)
    End Sub

    <Fact>
    Public Sub Computadores_inclui_e_o_primeiro_nao_se_exclui()
        Novo()
        ' No auxiliary key is passed here, so oChavePrimariaAuxiliar is left unset.
        Dim f As frmTabelaGrade = Grade("Computadores", "SELECT Id, Descricao FROM Computadores ORDER BY Id", {"Id"}, Nothing)
        Tela.Responde(Sub()
                          f.BindingNavigatorAddNewItem.PerformClick()
                          ' Id 2 is free in a fresh database; the first computer, Id 1, must
                          ' survive the confirmed delete.
                          f.DataGridView1.CurrentRow.Cells("Id").Value = 2
                          f.DataGridView1.CurrentRow.Cells("Descricao").Value = "Caixa 2"
                          f.BindingNavigatorSaveItem.PerformClick()
                          Posiciona(f, 1)
                          f.BindingNavigatorDeleteItem.PerformClick()
                      End Sub, Tela.Botao(DialogResult.Yes))
        Assert.Equal("Caixa 2", Linha("SELECT Descricao FROM Computadores WHERE Id = 2"))
        Assert.Equal("1", Linha("SELECT COUNT(*) FROM Computadores WHERE Id = 1"))
        Assert.Equal(Global.Comanda.My.Resources.Resources.F45_MSG_NAO_POSSIVEL_EXCLUIR_ID_1_TAB_COMP, Tela.Mensagens.Last)

        ' Sorted with the highest code first, the first computer is still refused.
        f.DataGridView1.Sort(f.DataGridView1.Columns("Id"), System.ComponentModel.ListSortDirection.Descending)
        Tela.Responde(Sub()
                          Posiciona(f, 1)
                          f.BindingNavigatorDeleteItem.PerformClick()
                      End Sub, Tela.Botao(DialogResult.Yes))
        Assert.Equal(Global.Comanda.My.Resources.Resources.F45_MSG_NAO_POSSIVEL_EXCLUIR_ID_1_TAB_COMP, Tela.Mensagens.Last)
        Assert.Equal(2, f.DataGridView1.Rows.Count)
        Fecha(f)
    End Sub

    <Fact>
    Public Sub Saldos_de_estoque_gravam_o_saldo_alterado()
        Novo()
        ' ControlarEstoque -1 passes the WHERE filter and 0 does not, so the grid shows only
        ' product 1.
        Executa("INSERT INTO Produtos (Id_Produto, Nome, Id_Un, ControlarEstoque, Estoque) VALUES (1, 'Cerveja', 0, -1, 12)")
        Executa("INSERT INTO Produtos (Id_Produto, Nome, Id_Un, ControlarEstoque, Estoque) VALUES (2, 'Porção', 0, 0, 0)")
        Dim f As frmTabelaGrade = Grade("Produtos", "SELECT p.Id_Produto, p.Nome, u.Unidade, p.Estoque, p.PrecoCusto, p.EstoqueMinimo, p.EstoqueMaximo " &
                                        "FROM Produtos AS p INNER JOIN Unidade_Medidas AS u ON u.Id_Un = p.Id_Un WHERE p.ControlarEstoque ORDER BY p.Nome;", {"Id_Produto"}, Nothing)
        Assert.Equal(1, f.DataGridView1.Rows.Count)
        ' The header shows the resource title, not the SQL column name.
        Assert.Equal(Global.Comanda.My.Resources.Resources.F46_TIT_ESTOQUE_MINIMO, f.DataGridView1.Columns("EstoqueMinimo").HeaderText)
        Tela.Responde(Sub()
                          ' The current row is the only row, product 1, whose stock goes from 12
                          ' to 30.
                          f.DataGridView1.CurrentRow.Cells("Estoque").Value = 30
                          f.BindingNavigatorSaveItem.PerformClick()
                      End Sub)
        Assert.Equal("30", Linha("SELECT Estoque FROM Produtos WHERE Id_Produto = 1"))
        Fecha(f)
    End Sub

    <Fact>
    Public Sub Usuario_novo_entra_com_a_senha_cadastrada()
        Novo()
        Dim f As New frmCadastroUsuarios
        f.Show()
        Tela.Responde(Sub()
                          f.BindingNavigatorAddNewItem.PerformClick()
                          f.Usuario.Text = "Maria Silva"
                          f.Login.Text = "maria"
                          f.Senha1.Text = "1234"
                          f.Senha2.Text = "1234"
                          f.BindingNavigatorSaveItem.PerformClick()
                      End Sub)
        Assert.Empty(Tela.Mensagens)
        Fecha(f)

        Dim login As New Login With {.Origem = 1}
        Dim aceito As Boolean
        ' Confere opens a login window, and the second argument fills it with the new login and
        ' password; aceito captures the result.
        Tela.Responde(Sub() aceito = login.Confere(), Sub(janela) AmbienteTeste.Preenche(janela, "maria", "1234"))
        Assert.True(aceito)
        Assert.Equal(3, login.Id_Usuario)
        Assert.Equal(4, login.Id_Papel)

        ' A manager (level 1) does not see the delete button: the Delete key deletes no user either.
        m_Inicial.gidNivel = 1
        f = New frmCadastroUsuarios
        f.Show()
        Tela.Mensagens.Clear()
        Tela.Responde(Sub()
                          ' Single throws unless exactly one entry has that text.
                          f.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Maria Silva").Selected = True
                          Dispara(f.ListView1, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                      End Sub)
        Assert.Empty(Tela.Mensagens)
        ' A count of 1 for login maria shows the key press removed nothing.
        Assert.Equal("1", Linha("SELECT COUNT(*) FROM Usuarios WHERE Login = 'maria'"))
        Fecha(f)
    End Sub

    <Fact>
    Public Sub Papeis_o_novo_papel_recebe_o_codigo_e_o_primeiro_fica_intacto()
        Novo()
        Dim f As New frmCadastroPapeis
        f.Show()
        ' DoEvents lets pending window messages run before rows are added.
        Application.DoEvents()
        Tela.Responde(Sub()
                          f.BindingNavigatorAddNewItem.PerformClick()
                          ' Cells are addressed by index: 1 holds the name and 2 the level,
                          ' matching Papel and Nivel read back.
                          f.DataGridView1.CurrentRow.Cells(1).Value = "Entregador"
                          f.DataGridView1.CurrentRow.Cells(2).Value = 3
                          f.BindingNavigatorSaveItem.PerformClick()
                      End Sub)
        Assert.Equal("Entregador|3", Linha("SELECT Papel, Nivel FROM Papeis WHERE Id_Papel = 5"))
        Assert.Equal("Administrador|0", Linha("SELECT Papel, Nivel FROM Papeis WHERE Id_Papel = 1"))
        Fecha(f)
    End Sub

    <Fact>
    Public Sub Papeis_dois_papeis_incluidos_antes_de_salvar_recebem_codigos_seguidos()
        Novo()
        Dim f As New frmCadastroPapeis
        f.Show()
        Application.DoEvents()
        Tela.Responde(Sub()
                          For Each papel In {"Entregador", "Caixa"}
                              f.BindingNavigatorAddNewItem.PerformClick()
                              f.DataGridView1.CurrentRow.Cells(1).Value = papel
                              f.DataGridView1.CurrentRow.Cells(2).Value = 3
                          Next
                          f.BindingNavigatorSaveItem.PerformClick()
                      End Sub)
        Assert.Equal("Entregador|3", Linha("SELECT Papel, Nivel FROM Papeis WHERE Id_Papel = 5"))
        Assert.Equal("Caixa|3", Linha("SELECT Papel, Nivel FROM Papeis WHERE Id_Papel = 6"))
        Fecha(f)
    End Sub

    <Fact>
    Public Sub Item_de_menu_bloqueado_a_um_papel_fica_desativado_no_proximo_login()
        Novo()
        ' User 3 is written with role 4 directly, so the later login runs under the role whose
        ' menu item gets blocked.
        NovoUsuario(3, "maria", "1234", 4)
        Dim menu As New MDIParent1
        Dim f As New frmPermissaoMenu
        ' The window builds its tree from a real MDIParent1 menu, so node Tags match the menu
        ' items' Tags.
        f.MenuStrip = menu.MenuStrip
        f.Show()
        Application.DoEvents()
        Tela.Responde(Sub()
                          ' Top-level nodes are roles, matched by Tag. Descendentes searches the
                          ' whole subtree because the menu item may be nested at any depth.
                          Dim papel As TreeNode = f.TreeView1.Nodes.Cast(Of TreeNode).Single(Function(n) CInt(n.Tag) = 4)
                          Dim item As TreeNode = Descendentes(papel).Single(Function(n) CInt(n.Tag) = CInt(menu.Contribuinte_ToolStripMenuItem.Tag))
                          ' A right click toggles the node's state. The save shows exactly one
                          ' message, asserted with Single.
                          Dispara(f.TreeView1, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(item, MouseButtons.Right, 1, 0, 0))
                          f.Salvar_Button.PerformClick()
                      End Sub)
        Assert.Equal(Global.Comanda.My.Resources.Resources.F32_MSG_ALTERACOES_SALVAS, Tela.Mensagens.Single)
        Fecha(f)
        ' This menu window is disposed before logging in, since Entra returns a window of its own.
        menu.Dispose()

        Dim janela As MDIParent1 = AmbienteTeste.Entra("maria", "1234")
        Assert.False(janela.Contribuinte_ToolStripMenuItem.Enabled)
        ' Only the blocked item is off, and SuprimentoDeCaixa staying enabled confirms that.
        Assert.True(janela.SuprimentoDeCaixa_ToolStripMenuItem.Enabled)
        janela.Close()
    End Sub

    <Fact>
    Public Sub Item_de_menu_liberado_na_segunda_gravacao_sai_das_permissoes()
        Novo()
        Dim menu As New MDIParent1
        Dim f As New frmPermissaoMenu
        f.MenuStrip = menu.MenuStrip
        f.Show()
        Application.DoEvents()
        Tela.Responde(Sub()
                          Dim papel As TreeNode = f.TreeView1.Nodes.Cast(Of TreeNode).Single(Function(n) CInt(n.Tag) = 4)
                          Dim item As TreeNode = Descendentes(papel).Single(Function(n) CInt(n.Tag) = CInt(menu.Contribuinte_ToolStripMenuItem.Tag))
                          ' Blocked and saved, then allowed again and saved, in the same window.
                          For vez As Integer = 1 To 2
                              Dispara(f.TreeView1, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(item, MouseButtons.Right, 1, 0, 0))
                              f.Salvar_Button.PerformClick()
                          Next
                      End Sub)
        Fecha(f)
        menu.Dispose()
        Assert.Equal("0", Linha("SELECT COUNT(*) FROM Permissao_Menu"))
    End Sub

    <Fact>
    Public Sub Atividade_negada_a_um_papel_vale_no_proximo_login()
        Novo()
        NovoUsuario(3, "maria", "1234", 4)
        Dim f As New frmPermissaoAtividade
        f.Show()
        Application.DoEvents()
        Tela.Responde(Sub()
                          Dim papel As TreeNode = f.TreeView1.Nodes.Cast(Of TreeNode).Single(Function(n) CInt(n.Tag) = 4)
                          ' The node tagged 1111 is a direct child of role 4, so papel.Nodes is
                          ' searched instead of Descendentes.
                          Dim incluirConta As TreeNode = papel.Nodes.Cast(Of TreeNode).Single(Function(n) CInt(n.Tag) = 1111)
                          Dispara(f.TreeView1, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(incluirConta, MouseButtons.Right, 1, 0, 0))
                          f.Salvar_Button.PerformClick()
                      End Sub)
        Fecha(f)

        Dim login As New Login With {.Origem = 1}
        ' Confere must accept maria; Id_Nivel and Id_Papel then come from her login.
        Tela.Responde(Sub() Assert.True(login.Confere()), Sub(janela) AmbienteTeste.Preenche(janela, "maria", "1234"))
        ' direitos(3) has four elements, indexes 0 to 3. LerPermissaoCadastro fills them for 1110,
        ' and only the first turns False after the denial.
        Dim direitos(3) As Boolean
        Permissao.LerPermissaoCadastro(Nothing, login.Id_Nivel, login.Id_Papel, 1110, direitos)
        Assert.Equal({False, True, True, True}, direitos)
    End Sub

    <Fact>
    Public Sub Dispositivos_o_segundo_entra_como_novo_e_a_grade_nao_repete_colunas()
        Novo()
        Executa("INSERT INTO Garcons (Id_Garcom, Nome, Id_Papel, Desativado) VALUES (1, 'Carlos', 4, 0)")
        Dim f As New frmCadastroDispositivos
        f.Show()
        Application.DoEvents()
        Tela.Responde(Sub()
                          For Each d In {"TAB01", "TAB02"}
                              f.BindingNavigatorAddNewItem.PerformClick()
                              f.id_device.Text = d
                              f.descrição.Text = "Tablet " & d
                              f.ComboBox1.SelectedIndex = 0
                              f.BindingNavigatorSaveItem.PerformClick()
                          Next
                      End Sub)
        Assert.Empty(Tela.Mensagens)
        Assert.Equal("TAB01|1|TAB02|2", Linha("SELECT GROUP_CONCAT(id_device || '|' || ordem, '|') FROM (SELECT * FROM Dispositivos ORDER BY ordem)"))
        ' Counting columns bound to id_device checks that the second save did not add the grid's
        ' columns again.
        Assert.Equal(1, f.DataGridView1.Columns.Cast(Of DataGridViewColumn).Count(Function(c) c.DataPropertyName = "id_device"))
        Fecha(f)
    End Sub

    <Fact>
    Public Sub Dispositivos_papel_sem_direito_de_excluir_inclui_um_dispositivo()
        Novo()
        Executa("INSERT INTO Garcons (Id_Garcom, Nome, Id_Papel, Desativado) VALUES (1, 'Carlos', 4, 0)")
        ' Role 3 gets a Permitido 0 row for 1183 before the globals switch to level 1 and role 3,
        ' so the window opens under that restriction.
        Executa("INSERT INTO Permissao_Atividade (Id_Papel, Id_Permissao, Permitido) VALUES (3, 1183, 0)")
        m_Inicial.gidNivel = 1 : m_Inicial.gidPapel = 3
        ' Finally restores level 0 and role 1, the values Novo sets, even when an assertion fails.
        Try
            Dim f As New frmCadastroDispositivos
            f.Show()
            Application.DoEvents()
            Tela.Responde(Sub()
                              f.BindingNavigatorAddNewItem.PerformClick()
                              f.id_device.Text = "TAB01"
                              f.descrição.Text = "Tablet TAB01"
                              f.ComboBox1.SelectedIndex = 0
                              ' Mono's PerformClick runs a disabled button too, so the user's click is the enabled one.
                              If f.BindingNavigatorSaveItem.Enabled Then f.BindingNavigatorSaveItem.PerformClick()
                          End Sub)
            ' One stored row with ordem 1 shows the restricted role could still add a device.
            Assert.Equal("TAB01|1", Linha("SELECT id_device || '|' || ordem FROM Dispositivos"))
            Fecha(f)
        Finally
            m_Inicial.gidNivel = 0 : m_Inicial.gidPapel = 1
        End Try
    End Sub

    <Fact>
    Public Sub Consulta_ordena_pela_coluna_clicada_e_devolve_a_linha_escolhida()
        Novo()
        Executa("INSERT INTO Garcons (Id_Garcom, Nome, Id_Papel, Desativado) VALUES (1, 'Carlos', 4, 0)")
        Executa("INSERT INTO Garcons (Id_Garcom, Nome, Id_Papel, Desativado) VALUES (2, 'Bruna', 4, 0)")
        ' Ids 1, 2 and 10 make text order differ from numeric order, since as text "10" sorts
        ' before "2".
        Executa("INSERT INTO Garcons (Id_Garcom, Nome, Id_Papel, Desativado) VALUES (10, 'Ana', 4, 0)")
        Dim pesquisa As New PesquisaGarcom
        Dim ordem As New List(Of String)
        Tela.Responde(Sub() Assert.True(pesquisa.AbrePesquisa()),
                      Sub(janela)
                          Dim c As frmConsultaDiversos = CType(janela, frmConsultaDiversos)
                          For Each vez In {1, 2}
                              ' The first click on column 1 sorts ascending, "1,2,10", and the
                              ' second reverses it to "10,2,1"; a text sort would give "1,10,2".
                              Dispara(c.ListView1, "OnColumnClick", New ColumnClickEventArgs(1))
                              ordem.Add(String.Join(",", c.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text)))
                          Next
                          ' "bru" is typed in lowercase, and OK returns Bruna's Id 2 and name
                          ' through the PesquisaGarcom properties.
                          c.Pesquisa_TextBox.Text = "bru"
                          c.OK_Button.PerformClick()
                      End Sub)
        Assert.Equal({"1,2,10", "10,2,1"}, ordem.ToArray)
        Assert.Equal(2, pesquisa.Id_Garçom)
        Assert.Equal("Bruna", pesquisa.NomeGarçom)
    End Sub

    ' ---------------------------------------------------------------------------------------------

    ''' <summary>A fresh database, with the administrator logged in as MDIParent1 leaves it.</summary>
    Private Shared Sub Novo()
        AmbienteTeste.Novo()
        ' These globals hold user 1, role 1, level 0. Tests that change the level leave it to the
        ' next Novo to reset.
        m_Inicial.gidUsuario = 1 : m_Inicial.gidPapel = 1 : m_Inicial.gidNivel = 0
    End Sub

    ''' <summary>The frmTabelaGrade set up as the Administração/Estoque menu handlers do.</summary>
    Private Shared Function Grade(ByVal tabela As String, ByVal sql As String, ByVal chave() As Object, ByVal aux() As Object) As frmTabelaGrade
        ' The table, SQL and key are set before Show, so the window has them when it opens; the
        ' auxiliary key is set only when given.
        Dim f As New frmTabelaGrade With {.Tabela = tabela, .StrSql = sql, .oChavePrimaria = chave}
        If aux IsNot Nothing Then f.oChavePrimariaAuxiliar = aux
        f.Show()
        ' DoEvents runs pending window messages so the grid is filled before the caller acts.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Makes the grid row whose first column holds the key the current one, as a click on it does.</summary>
    Private Shared Sub Posiciona(ByVal f As frmTabelaGrade, ByVal chave As Integer)
        ' Single throws unless exactly one row holds the key, and CInt requires the first column
        ' to hold it.
        Dim linha As DataGridViewRow = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = chave)
        ' The current cell must be visible, so the first visible cell is used; setting CurrentCell
        ' moves the current row.
        f.DataGridView1.CurrentCell = linha.Cells(linha.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible).ColumnIndex)
    End Sub

    ''' <summary>Selects the list item with that text and clicks it, which loads the record.</summary>
    Private Shared Sub Escolhe(ByVal lista As ListView, ByVal texto As String)
        lista.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = texto).Selected = True
        ' OnClick is raised after the item is selected, so the handler finds the selection.
        Dispara(lista, "OnClick")
    End Sub

    Private Shared Sub Fecha(ByVal f As Form)
        ' No answers the question a close may ask about pending changes, so the window closes
        ' without saving.
        Tela.Responde(Sub() f.Close(), Tela.Botao(DialogResult.No))
    End Sub

    ''' <summary>Raises a protected On… event method of a control, as the user's action does.</summary>
    Private Shared Sub Dispara(ByVal c As Control, ByVal metodo As String, Optional ByVal e As EventArgs = Nothing)
        ' NonPublic with Instance includes protected On methods inherited from base classes. The
        ' one-parameter filter picks among overloads, and First throws when none matches.
        Dim m As MethodInfo = c.GetType.GetMethods(BindingFlags.NonPublic Or BindingFlags.Instance).First(Function(x) x.Name = metodo AndAlso x.GetParameters.Length = 1)
        ' With no argument, EventArgs.Empty is passed, which suits OnClick.
        m.Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>A left click on a control as the mouse gives it (button down, button up): it takes the focus.</summary>
    Private Shared Sub Clique(ByVal c As Control)
        ' WndProc is looked up on Control but invoked on the instance, so an override in the
        ' control's own class runs.
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each botao As Integer In {&H201, &H202}
            ' The two messages are left button down and up. wParam 1 marks the left button on the
            ' down message, and lParam packs the point 5,5 with y in the high word.
            wndProc.Invoke(c, {Message.Create(c.Handle, botao, New IntPtr(If(botao = &H201, 1, 0)), New IntPtr(5 << 16 Or 5))})
        Next
    End Sub

    Private Shared Iterator Function Descendentes(ByVal no As TreeNode) As IEnumerable(Of TreeNode)
        ' Depth-first: each child is yielded before its own descendants, at any depth.
        For Each filho As TreeNode In no.Nodes
            Yield filho
            For Each neto In Descendentes(filho)
                Yield neto
            Next
        Next
    End Function

    Private Shared Sub NovoUsuario(ByVal id As Integer, ByVal login As String, ByVal senha As String, ByVal papel As Integer)
        ' The login fills both Usuario and Login. The password is stored through Encrypta with the
        ' login, and Controle comes from GeraControle with the role and 25; all values are
        ' formatted into the SQL text.
        Executa(String.Format("INSERT INTO Usuarios (Id_Usuario, Usuario, Login, Senha, Controle, Id_Papel) VALUES ({0}, '{1}', '{1}', '{2}', '{3}', {4})",
                              id, login, New Encryptação().Encrypta(senha, login), GeraControle.GetControle(login, senha, papel, 25), papel))
    End Sub

    Private Shared Sub Executa(ByVal sql As String)
        Dim cn = AmbienteTeste.Conexao()
        ' ExecutaSQL must report exactly one affected row, so each statement passed here has to
        ' touch a single row.
        Assert.Equal(1, Oper_Dados.ExecutaSQL(cn, sql))
        cn.Close()
    End Sub

    ''' <summary>The first row of a query, its columns joined by "|".</summary>
    Private Shared Function Linha(ByVal sql As String) As String
        Dim cn = AmbienteTeste.Conexao()
        Dim dt As DataTable = Oper_Dados.GetDataTable(cn, sql)
        cn.Close()
        ' Rows(0) throws on an empty result. Convert.ToString gives "True" or "False" for
        ' booleans, digits for numbers, and an empty string for DBNull.
        Return String.Join("|", dt.Rows(0).ItemArray.Select(Function(v) Convert.ToString(v)))
    End Function

End Class
