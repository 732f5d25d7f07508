' Maintains the product register: a ListView lists products from a joined query, and a bound edit
' panel shows one product at a time, loaded into m_DataTable by its id. On load, the shared OleDb
' connection m_Cn is opened to read permissions; after that, every reader and writer opens and
' closes it itself. Clicking or searching in the list calls LerRegistro, which first offers to
' save pending edits. The navigator buttons add, save, cancel or delete through SalvaDataTable,
' which writes the table, reloads the list with the active filter and restores its position. The
' flags mbAddNewItem and mbEditItem, together with maPermissao, decide what AtivaBotoes enables
' and whether DadosOK checks the input.
Option Explicit On

Partial Public Class frmCadastroProdutos

#Region " CONSTANTES NOME CAMPOS "
    Const kNomeTabela As String = "Produtos"
    Const kCampoPrmKey As String = "Id_Produto"
    ''' <summary>
    ''' Alias under which LerRegistro selects Id_Produto a second time; the save routine receives it
    ''' through oPrmKeyAux.
    ''' </summary>
    Const kCampoAux As String = "pkAux"

    Const kField_Nome As String = "Nome"
    Const kField_Unidade As String = "Unidade"
    Const kField_Preco As String = "Preco"
    Const kField_Aliquota As String = "Aliquota"
    Const kField_Icone_Produto As String = "Icone_Produto"
    Const kField_Icone_Grupo As String = "Icone_Grupo"
    Const kField_Desativado As String = "Desativado"
    Const kField_Id_Un As String = "Id_Un"
    Const kField_Id_Local As String = "Id_Local"
    Const kField_Id_Grupo As String = "Id_Grupo"
    Const kField_EnviarPedido As String = "EnviarPedido"
    Const kField_ObsPedido As String = "ObsPedido"
    Const kField_IncideTxServico As String = "IncideTxServico"
    Const kField_ControlarEstoque As String = "ControlarEstoque"
    Const kField_CodigoBarra As String = "CodigoBarra"

    Const kMensAltExcReg1 As String = "Houve alteração ou exclusão de registro. Deseja salvar a alteração e/ou exclusão?"
    Const kMensAltExcReg2 As String = "Salva alteração/exclusão"
#End Region

#Region " ATRIBUTOS "
    ''' <summary>
    ''' Single-name key array handed to SalvaDados.SalvaDataTable beside oPrimaryKey; it names the
    ''' pkAux alias column produced by LerRegistro's query.
    ''' </summary>
    Private oPrmKeyAux() As Object = {kCampoAux}                    'Utilizado na selecao dos regisros
    ''' <summary>
    ''' Key column set on m_DataTable in LerRegistro and passed to the save; BindingSource1.Find
    ''' also searches by this column.
    ''' </summary>
    Private oPrimaryKey() As Object = {kCampoPrmKey}
    Private m_Cn As OleDb.OleDbConnection                   'Conexao com database utilizado no form
    Private m_DataTable As New DataTable                    'DataTable utilizado no form
    ''' <summary>
    ''' True from the Add button until AtivaBotoes(False); it selects the insert path in DadosOK, in
    ''' SalvaDataTable and in the Save permission check.
    ''' </summary>
    Private mbAddNewItem As Boolean = False
    ''' <summary>
    ''' Set when LerRegistro loads a row; the delete handler clears it before removing, and
    ''' AtivaBotoes(False) clears it after a save or cancel.
    ''' </summary>
    Private mbEditItem As Boolean = False                   'Evento BindingNavigatorAddNewItem_Click
    ''' <summary>
    ''' Set by the icon text box or the file picker; the next LerDados reloads the MDI parent's
    ''' product image list and resets it.
    ''' </summary>
    Private mbAlterouIcone As Boolean = False               'Altera item no painél
    Private mbReadOnlyPK As Boolean = False                 'Permite alterar codigo do cadastro
    ''' <summary>
    ''' Four permission flags filled by LerPermissoes: index 0 gates Add, 1 gates saving edits, 2
    ''' gates Delete and 3 gates both print buttons.
    ''' </summary>
    Private maPermissao(3) As Boolean
    ''' <summary>
    ''' Passed to LerConfigForm on load and to SalvaConfigForm on close; the four numbers are its
    ''' starting values.
    ''' </summary>
    Private maDimensaoForm() As Integer = {50, 50, 525, 740} 'Armazena as dimensões do form
    ''' <summary>
    ''' Extra WHERE clause built by the filter dialog, always starting with " AND" when not empty;
    ''' SalvaDataTable reuses it when reloading the list and Refresca empties it.
    ''' </summary>
    Private m_filtro_reg As String = String.Empty
    ''' <summary>
    ''' Combo indices remembered after a successful insert and reapplied by AtribuiValorPadrao to
    ''' the next new product; until then 0 picks the first item.
    ''' </summary>
    Private mi_ult_grupo As Integer = 0
    Private mi_ult_local As Integer = 0
    ''' <summary>
    ''' Reset at the start of each SalvaDataTable call; the Save handler reads it to decide whether
    ''' to empty the table.
    ''' </summary>
    Private mbErroSalvar As Boolean = False                 'Indica que a última gravação falhou
#End Region

    '' Variável que recebe a coluna da ListView clicada, para poder ordenar/carregar 
    Private m_SortingColumn As ColumnHeader = Nothing

#Region " FUNCOES DE EVENTOS "
    '@-----------------------------------------------------------------------
    ' Handles MyBase.Load 
    ' Carrega àndice de dados no ListView
    '@-----------------------------------------------------------------------
    Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.Produtos_ico                    '' Ícone do Form
        LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

        ' Se a janela estiver maximizada traz de volta o tamanho normal,
        '   dessa forma é possível reduzí-la
        If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal

        Try
            ' A failed open throws an exception with an empty message, which the Catch below shows
            ' nothing for; all later load steps are then skipped.
            If AbreConexaoBancoDados(m_Cn, True, Nothing) = False Then
                Throw New Exception(String.Empty)
            End If
            ' Permissions are read on the connection opened here, so it is closed before LerDados,
            ' which opens it again for its own query.
            LerPermissoes()
            m_Cn.Close()
            ' Order matters: combos are filled before binding because three controls bind
            ' SelectedValue to ids, and LerRegistro(-1) runs before the BindingSource is attached
            ' so the table already has the query's columns when AssociarDataBinding binds by
            ' column name.
            LerDados()
            CarregaCombox()
            LerRegistro(-1)
            Me.BindingSource1.DataSource = m_DataTable
            Me.BindingNavigator1.BindingSource = Me.BindingSource1
            AssociarDataBinding()
        Catch ex As Exception
            If ex.Message <> String.Empty Then MessageBox.Show(ex.Message, "Cadastro de Produtos")
        End Try
    End Sub
    '@-----------------------------------------------------------------------
    ' Handles MyBase.Shown 
    ' Roda logo após o formulário se tornar visível
    '@-----------------------------------------------------------------------
    Private Sub Formulario_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Codigo.ReadOnly = Me.mbReadOnlyPK
        ' Os botões de salvar, cancelar e deletar são inicialmente desativados
        BindingNavigatorDeleteItem.Visible = m_Inicial.gidNivel < 2
        ' Starts with the panel disabled and both flags cleared, so nothing can be edited until a
        ' product is loaded or added.
        AtivaBotoes(False)
        PesquisaTextBox.Focus()
    End Sub
    '@-----------------------------------------------------------------------
    ' Handles MyBase.FormClosing 
    ' PERGUNTA SE DEVE SALVAR AS ALTERAÇÕES PENDENTES 
    '@-----------------------------------------------------------------------
    Private Sub Formulario_FormClosing(ByVal sender As System.Object, _
                                       ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        e.Cancel = False
        ' Commits the control values into the row so DataTableHasChanges also sees an edit still
        ' being typed.
        Me.BindingSource1.EndEdit()
        If DataTableHasChanges(Me.m_DataTable, CType(0, DataRowState)) Then
            ' When edits are pending but the user lacks edit permission, no prompt appears and the
            ' form closes.
            If AlterarNaoPermitido() Then Exit Sub
            ' DialogResult and MsgBoxResult share numeric values, so the Integer can be compared
            ' with MsgBoxResult below.
            Dim ret As Integer = MessageBox.Show _
                (kMensAltExcReg1, kMensAltExcReg2, MessageBoxButtons.YesNoCancel, _
                 MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Select Case ret
                Case MsgBoxResult.Yes
                    ' Usuário optou em salvar a alteração
                    Me.BindingNavigatorSaveItem_Click(Me.BindingNavigatorSaveItem, New System.EventArgs)
                    ' If the save failed or DadosOK rejected the input, changes remain and the
                    ' close is cancelled so the user can correct them; No lets the form close and
                    ' drops the edits.
                    e.Cancel = DataTableHasChanges(Me.m_DataTable, CType(0, DataRowState))
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub
    '@------------------------------------------------------------------------------------------
    ' Handles MyBase.Closed 
    ' SALVA CONFIGURAÇÃO DO FORM E LIBERA RECURSOS 
    '@------------------------------------------------------------------------------------------
    Private Sub Formulario_FormClosed(ByVal sender As System.Object, _
                                      ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stores the form geometry before the connection and the form are disposed.
        SalvaConfigForm(Me, maDimensaoForm, Nothing)
        '' Libera memória do objeto ConexaoDB
        Me.m_Cn.Dispose()
        '' Libera memória do Form
        Me.Dispose()
    End Sub
    '@-----------------------------------------------------------------------
    ' Handles Me.HelpRequested 
    ' Pesquisa help dinâmico. Help F1
    '@-----------------------------------------------------------------------
    Private Sub Formulario_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Me.BindingNavigatorHelp.PerformClick()
    End Sub
#End Region

#Region " FUNCOES DE MANIPULAÇÃO DO CADASTRO "
    Private Sub LerPermissoes()
        ' Fills maPermissao for this register through the shared routine; the two print buttons
        ' depend only on index 3.
        LerPermissaoCadastro(m_Cn, m_Inicial.gidNivel, m_Inicial.gidPapel, 1120, Me.maPermissao)
        BindingNavigatorPrint1.Enabled = Me.maPermissao(3)
        BindingNavigatorPrint2.Enabled = Me.maPermissao(3)
    End Sub

    ''' <summary>
    ''' Returns True only when the table holds modified rows and maPermissao(1) is False; added or
    ''' deleted rows alone never block. nRetono 1 converts to True and 0 to False.
    ''' </summary>
    Private Function AlterarNaoPermitido() As Boolean
        Dim bRetorno As Boolean = False
        If DataTableHasChanges(Me.m_DataTable, DataRowState.Modified) Then
            Dim nRetono As Integer
            If maPermissao(1) Then
                nRetono = 0
            Else
                nRetono = 1
            End If
            bRetorno = (nRetono)
        End If
        Return bRetorno
    End Function

    ''' <summary>
    ''' Binds each edit control to a column of m_DataTable through BindingSource1, so the table must
    ''' already have those columns; an exception is only shown, and the bindings after the failing
    ''' one are not added.
    ''' </summary>
    Private Sub AssociarDataBinding()
        Try
            Me.Codigo.DataBindings.Add(New Binding("Text", Me.BindingSource1, Me.kCampoPrmKey, True))
            Me.Nome.DataBindings.Add(New Binding("Text", Me.BindingSource1, Me.kField_Nome, True))
            ' Price and rate write back only on validation and are displayed with a format; the
            ' Save handler moves focus and calls Validate so a typed value reaches the row. For
            ' example, 1234.5 shows as 1,234.50 with comma groups, and zero shows as "0,00" in a
            ' culture with a decimal comma.
            Me.Preco.DataBindings.Add(New Binding( _
                "Text", _
                Me.BindingSource1, _
                Me.kField_Preco, _
                True, _
                DataSourceUpdateMode.OnValidation, _
                String.Empty, _
                "###,###,##0.00"))
            Me.Aliquota.DataBindings.Add(New Binding( _
                "Text", _
                Me.BindingSource1, _
                Me.kField_Aliquota, _
                True, _
                DataSourceUpdateMode.OnValidation, _
                Nothing, _
                "#0.00"))
            ' SelectedValue bindings write the chosen id into Id_Un, Id_Grupo and Id_Local, so
            ' CarregaCombox must fill these combos first.
            Me.Unidade_ComboBox.DataBindings.Add(New Binding("SelectedValue", Me.BindingSource1, Me.kField_Id_Un, True))
            Me.Grupo_ComboBox.DataBindings.Add(New Binding("SelectedValue", Me.BindingSource1, Me.kField_Id_Grupo, True))
            Me.Local_ComboBox.DataBindings.Add(New Binding("SelectedValue", Me.BindingSource1, Me.kField_Id_Local, True))
            Me.EnviarPedido_CheckBox.DataBindings.Add _
                (New Binding("Checked", Me.BindingSource1, Me.kField_EnviarPedido, True))
            Me.ObservarPedido_CheckBox.DataBindings.Add _
                (New Binding("Checked", Me.BindingSource1, Me.kField_ObsPedido, True))
            Me.ControlarEstoque_CheckBox.DataBindings.Add _
                (New Binding("Checked", Me.BindingSource1, Me.kField_ControlarEstoque, True))
            Me.TaxaServico_CheckBox.DataBindings.Add _
                (New Binding("Checked", Me.BindingSource1, Me.kField_IncideTxServico, True))
            Me.Icone_Produto.DataBindings.Add(New Binding("Text", Me.BindingSource1, Me.kField_Icone_Produto, True))
            Me.CodigoBarra.DataBindings.Add(New Binding("Text", Me.BindingSource1, Me.kField_CodigoBarra, True))
            Me.Desativado_CheckBox.DataBindings.Add _
                (New Binding("Checked", Me.BindingSource1, Me.kField_Desativado, True))
            ' Habilita ou desabilita o CheckBox de acordo com a coluna Envia Pedido.
            Me.ObservarPedido_CheckBox.Enabled = Me.EnviarPedido_CheckBox.Checked
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the ListView from a join of products, groups and units; filtro is inserted into the
    ''' WHERE clause before ORDER BY, so it must be empty or start with " AND".
    ''' </summary>
    Private Sub LerDados(Optional ByVal filtro As String = "")
        ' The product image list is reloaded first so a newly chosen icon file can be found by its
        ' key when the items are created.
        If mbAlterouIcone Then
            With My.Forms.MDIParent1
                Call CargaImagem.CarregaImagemListaProdutos(.ImageList_Produtos)
            End With
            mbAlterouIcone = False
        End If
        Dim sSql As String = _
            String.Format("SELECT p.Id_Produto, p.Nome, u.Unidade, p.Preco, p.Aliquota, p.Icone_Produto, g.Icone_Grupo, p.Desativado, EnviarPedido, ObsPedido, ControlarEstoque, IncideTxServico, TemReceita FROM Produtos AS p INNER JOIN Grupos AS g ON g.Id_Grupo = p.Id_Grupo, Unidade_Medidas AS u  WHERE u.Id_Un = p.Id_Un{0} ORDER BY p.Nome", filtro)
        Dim dtCadastro As DataTable
        Try
            ' The connection is opened for this query only and closed in Finally, whether the load
            ' succeeds or fails.
            m_Cn.Open()
            dtCadastro = Oper_Dados.GetDataTable(m_Cn, sSql)
            CarregaListView1(dtCadastro)
            ' The query table only feeds the list items and is disposed once they exist; editing
            ' uses m_DataTable instead.
            dtCadastro.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "CadastroProdutos.Ler Dados")
        Finally
            m_Cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads one product into m_DataTable for the edit panel. It first lets SalvouAlteração save or
    ''' drop pending edits, then empties the table, queries the row by parameter and sets column
    ''' rules before positioning the BindingSource.
    ''' </summary>
    Private Sub LerRegistro(ByVal Id_Produto As Integer)
        ' If pending changes were saved, the requested record is loaded after the save. A failed
        ' save keeps its edits.
        If SalvouAlteração() AndAlso DataTableHasChanges(Me.m_DataTable, CType(0, DataRowState)) Then Exit Sub
        Try
            ' Errors while emptying the table are ignored so the query below still runs.
            If Not m_DataTable Is Nothing Then
                If Me.m_DataTable.Rows.Count > 0 Then
                    Me.m_DataTable.Clear()
                End If
            End If
        Catch ex As Exception
        End Try
        ' Id_Produto is selected twice; the aliased copy is the pkAux column that oPrmKeyAux names
        ' for the save.
        Dim sSql As String = _
            String.Format("SELECT Id_Produto, Id_Produto AS {0}, Nome, Preco, Aliquota, Id_Un, Id_Local, Id_Grupo, EnviarPedido, ObsPedido, IncideTxServico, ControlarEstoque, Desativado, Icone_Produto, CodigoBarra FROM Produtos WHERE Id_Produto = @Id_Produto", Me.kCampoAux)
        Try
            m_Cn.Open()
            ' The id is passed as the @Id_Produto parameter.
            Oper_Dados.GetDataTable(m_DataTable, m_Cn, sSql, _
                                    New Object() {"@Id_Produto", Id_Produto})
            m_DataTable.TableName = Me.kNomeTabela
            Oper_Dados.DefinePrimaryKey(m_DataTable, Me.oPrimaryKey)
            ' Price and rate may not hold DBNull in the table; DadosOK writes "0" or a default
            ' rate into empty boxes before a save so the row meets this rule.
            m_DataTable.Columns(kField_Preco).AllowDBNull = False
            m_DataTable.Columns(kField_Aliquota).AllowDBNull = False
            ' Mono cannot show an empty (DBNull) flag in a check box when the new row becomes current,
            ' and the boxes after it would keep the last product's values.
            For Each c As DataColumn In m_DataTable.Columns
                If c.DataType Is GetType(Boolean) Then c.DefaultValue = False
            Next
            ' When no row matches, as with the -1 used at load, the table keeps only its columns
            ' and the panel state is left unchanged.
            If m_DataTable.Rows.Count > 0 Then
                ' Marks an edit, so DadosOK checks the fields and AtivaBotoes can enable Delete
                ' and, with permission 1, Save.
                Me.mbEditItem = True
                Me.AtivaBotoes(True)
                ' Localiza o produto editado e verifica a coluna Grupo
                Dim intLinha As Integer = Me.BindingSource1.Find(kCampoPrmKey, Id_Produto)
                BindingSource1.Position = intLinha
                ' Accepting marks the freshly loaded row as unchanged, so only later typing counts
                ' as a pending edit.
                Me.m_DataTable.AcceptChanges()
                ' Opens the edit panel if the list was maximized.
                If Not Panel1.Visible Then
                    MaxListViewButton.PerformClick()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Ler Produto")
        Finally
            m_Cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Offers to keep pending changes before another record replaces them. Returns True only when
    ''' the user chose Yes and DadosOK passed. Blocked edits and No both cancel the current edit and
    ''' return False, and with no changes it returns False without asking.
    ''' </summary>
    Private Function SalvouAlteração() As Boolean
        '' Se houve alteração/inclusão e usuário optou em salvar, retorna true
        On Error Resume Next
        Me.BindingSource1.EndEdit()
        If DataTableHasChanges(Me.m_DataTable, CType(0, DataRowState)) Then
            ' Without edit permission the changes are cancelled without a prompt.
            If AlterarNaoPermitido() Then
                Me.BindingSource1.CancelEdit()
                Exit Function
            End If
            Dim ret As Integer = MessageBox.Show _
                (Me.kMensAltExcReg1, Me.kMensAltExcReg2, MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Select Case ret
                Case MsgBoxResult.Yes
                    ' Usuário optou em salvar a alteração
                    If DadosOK() Then
                        Me.Validate()
                        SalvaDataTable()
                        SalvouAlteração = True
                    End If
                Case MsgBoxResult.No
                    Me.BindingSource1.CancelEdit()
            End Select
        End If
    End Function

    ''' <summary>
    ''' Writes m_DataTable to the Produtos table and, on success, reloads the list with the current
    ''' filter and restores its selection. On a failed write mbErroSalvar is set and the method
    ''' returns at once, leaving the row, flags and buttons as they were so the user can retry or
    ''' cancel.
    ''' </summary>
    Private Sub SalvaDataTable()
        '' SALVA CADASTRO DE PRODUTO
        Me.mbErroSalvar = False
        ' Salva a DataTable se possuir alterações 
        If SalvaDados.DataTableHasChanges(Me.m_DataTable, CType(0, DataRowState)) Then
            ' The list position is taken before the write, from the add/edit flags and the code,
            ' because the reload rebuilds every item and AtivaBotoes later clears the flags.
            Dim pos As Integer = PosicaoListView.GuardaPosicaoListView(ListView1, Me.mbAddNewItem, Me.mbEditItem, Codigo.Text)
            Try
                m_Cn.Open()
                SalvaDados.SalvaDataTable(m_Cn, Me.m_DataTable, Me.kNomeTabela, Nothing, Me.oPrimaryKey, Me.oPrmKeyAux)
                ' For an insert, the group and local just used are kept for the next new product;
                ' this must run before AtivaBotoes(False) clears mbAddNewItem.
                If mbAddNewItem Then Me.ConfUltIndexCboBox(True)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "SalvaDataTable")
                Me.mbErroSalvar = True
                Exit Sub
            Finally
                m_Cn.Close()
            End Try
            LerDados(m_filtro_reg)
            PosicaoListView.RetornaPosicaoListView(ListView1, pos, Me.mbAddNewItem)
            ' Disables the panel and clears both flags, ending the add or edit.
            Me.AtivaBotoes(False)
        End If
    End Sub

    ''' <summary>
    ''' True stores the current group and local indices; False applies them. Any error, such as an
    ''' index outside a reloaded combo's range, is skipped.
    ''' </summary>
    Private Sub ConfUltIndexCboBox(ByVal bval As Boolean)
        On Error Resume Next
        If bval Then
            '' Armazena o índice selecionado nos ComboBox de grupo e local
            '   para reutilizá-lo na próxima inclusão
            mi_ult_grupo = Grupo_ComboBox.SelectedIndex
            mi_ult_local = Local_ComboBox.SelectedIndex
        Else
            '' Atribui o valor de Ult_Local/Grupo_ComboBox
            Grupo_ComboBox.SelectedIndex = mi_ult_grupo
            Local_ComboBox.SelectedIndex = mi_ult_local
        End If
    End Sub

#End Region

#Region " MANIPULAÇÃO DE TELAS E CAMPOS "
    '@----------------------------------------------------------------------------------------
    ' Handles Codigo.KeyPress
    ' Rejeita caractere não númerico
    '@----------------------------------------------------------------------------------------
    Private Sub Codigo_KeyPress(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                            Handles Codigo.KeyPress, CodigoBarra.KeyPress
        Oper_Diversas.SoNumero(e.KeyChar, 0, "")
    End Sub

    '@----------------------------------------------------------------------------------------
    ' Handles Preco.KeyPress
    ' Rejeita caractere não númerico
    '@----------------------------------------------------------------------------------------
    Private Sub Preco_KeyPress(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preco.KeyPress
        Oper_Diversas.SoNumero(e.KeyChar, 1, "")
    End Sub

    Private Sub Aliquota_KeyPress(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Aliquota.KeyPress
        Select Case e.KeyChar
            Case "F"c, "f"c, "I"c, "i"c, "N"c, "n"c
                If (Aliquota.Text.Trim.Length = 2) Then e.KeyChar = vbNullChar
            Case Else
                Oper_Diversas.SoNumero(e.KeyChar, 1, "")
        End Select
    End Sub

    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                            Handles Codigo.KeyDown, Nome.KeyDown, Preco.KeyDown, Aliquota.KeyDown
        ' Enter moves to the next control like Tab in the four text boxes listed.
        If e.KeyValue = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub Icone_Produto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Icone_Produto.TextChanged
        ' Any change, including the one made by binding when a record loads, marks the icon as
        ' changed, so the next LerDados reloads the image list.
        Me.mbAlterouIcone = True
    End Sub
    Private Sub AlteraCor_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles Desativado_CheckBox.CheckedChanged
        ' Brown when the product is deactivated and black otherwise, matching the flag colors in
        ' the list.
        Dim cor As System.Drawing.Color = Color.Black
        If DirectCast(sender, CheckBox).Checked Then
            cor = Color.Brown
        End If
        DirectCast(sender, CheckBox).ForeColor = cor
    End Sub
#End Region

#Region " BOTÕES DO NAVIGATOR "
    '@-------------------------------------------------------------------------------
    ' Handles BindingNavigatorAddNewItem.Click
    ' Adiciona Novo cadastro
    '@-------------------------------------------------------------------------------
    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        ' The panel must be visible to edit the new row.
        If Not Panel1.Visible Then
            MaxListViewButton.PerformClick()
        End If
        Try
            Codigo.Focus()
            ' AddNew appends a row to m_DataTable through the BindingSource and makes it current;
            ' the flags set next make AtivaBotoes enable Save only with add permission and leave
            ' Delete disabled.
            BindingSource1.AddNew()
            Me.mbAddNewItem = True
            Me.mbEditItem = False
            Me.AtivaBotoes(True)
            ' Defaults are written to the controls after AddNew so they go into the new row.
            AtribuiValorPadrao()
            ' The code box becomes writable for the new product even when mbReadOnlyPK is set; a
            ' successful save restores it.
            Me.Codigo.ReadOnly = False
            Nome.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the new row's controls with the next free code, fixed unit, group and local ids, an
    ''' empty price, a language-dependent rate and cleared flags. Any error, such as an id not found
    ''' in a combo, is skipped line by line.
    ''' </summary>
    Private Sub AtribuiValorPadrao()
        ' Define valor padrão para os campos
        On Error Resume Next
        ' ProximoCodigo gets the shared connection, the table and the key column; its result
        ' becomes the code text.
        Codigo.Text = Oper_Dados.ProximoCodigo(Me.m_Cn, Me.kNomeTabela, Me.kCampoPrmKey)     'Retorna próximo código 
        Unidade_ComboBox.SelectedValue = 0                                  'Unidade "un"
        Grupo_ComboBox.SelectedValue = 1                                    'Grupo "Geral"
        Local_ComboBox.SelectedValue = 2                                    'Local "Cozinha"
        Preco.Text = ""
        ' Portuguese settings default the rate to "FF" and others to "0"; for a rate left empty,
        ' DadosOK uses "NN" or "0" instead.
        If m_Inicial.gs_language.Substring(0, 2) = "pt" Then
            Aliquota.Text = "FF"
        Else
            Aliquota.Text = "0"
        End If
        ' Setting each box to True and then False changes Checked twice, so CheckedChanged fires
        ' and the bound value is written even when the box was already clear; for EnviarPedido
        ' this also disables ObservarPedido.
        EnviarPedido_CheckBox.Checked = True
        EnviarPedido_CheckBox.Checked = False
        ObservarPedido_CheckBox.Checked = True
        ObservarPedido_CheckBox.Checked = False
        ControlarEstoque_CheckBox.Checked = True
        ControlarEstoque_CheckBox.Checked = False
        TaxaServico_CheckBox.Checked = True
        TaxaServico_CheckBox.Checked = False
        ' Applied last, this replaces the group and local ids set above with the indices kept from
        ' the last insert.
        Me.ConfUltIndexCboBox(False)
    End Sub
    '@-------------------------------------------------------------------------------
    ' Handles BindingNavigatorSaveItem.Click
    ' Salva o cadastro
    '@-------------------------------------------------------------------------------
    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click
        ' Saves only after DadosOK passes. Focus moves to the search box first so the bound box
        ' being edited is validated; Validate and EndEdit then push the values into the row before
        ' SalvaDataTable writes it.
        Try
            If DadosOK() Then
                PesquisaTextBox.Focus()
                Me.Validate()
                Oper_Diversas.GravaVinculos(BindingSource1)
                BindingSource1.EndEdit()
                SalvaDataTable()
                If Not Me.mbErroSalvar Then
                    ' On success the table is emptied, so the panel no longer shows the saved
                    ' product; a failed save keeps the row for another attempt.
                    m_DataTable.Clear()
                    Codigo.ReadOnly = Me.mbReadOnlyPK
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks and fills input only during an add or edit; otherwise, as in a delete, it returns
    ''' True. An empty or "0,00" price becomes "0", and an empty rate becomes "NN" or "0" by
    ''' language. The code must convert to a non-zero integer and the name must not be blank; the
    ''' first failure shows its message and focuses that box.
    ''' </summary>
    Private Function DadosOK() As Boolean
        On Error Resume Next
        DadosOK = False
        If Me.mbAddNewItem OrElse Me.mbEditItem Then

            If Me.Preco.Text.Trim.Length = 0 OrElse Me.Preco.Text.Equals("0,00") Then Me.Preco.Text = "0"
            If Me.Aliquota.Text.Trim.Length = 0 Then
                If (m_Inicial.gs_language.Substring(0, 2) = "pt") Then
                    Me.Aliquota.Text = "NN"
                Else
                    Me.Aliquota.Text = "0"
                End If
            End If

            ' Prefixing "0" turns an empty code into 0 so it fails the check, while "12" becomes
            ' "012", which is 12.
            If CInt("0" & Me.Codigo.Text) = 0 Then
                MessageBox.Show( _
                    My.Resources.F17_MSG_CODIGO_EM_BRANCO, My.Resources.ALL_TIT_CODIGO, _
                    MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Codigo.Focus()
            ElseIf Me.Nome.Text.Trim.Length = 0 Then
                MessageBox.Show(My.Resources.F17_MSG_DESCRICAO_EM_BRANCO, My.Resources.ALL_TIT_DESCRICAO, _
                                MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Nome.Focus()
            Else
                DadosOK = True
            End If
            If Not DadosOK Then
                ' A failed edit is rolled back to the loaded values; a failed insert keeps the new
                ' row so the user can correct it.
                If Not Me.mbAddNewItem Then
                    Me.BindingSource1.CancelEdit()
                End If
            End If
        Else
            DadosOK = True
        End If
    End Function

    ''' <summary>
    ''' Drops the current edit and any pending rows. If a deletion was pending the list is
    ''' refreshed; then the table is emptied and the buttons and flags are reset. Errors are
    ''' ignored.
    ''' </summary>
    Private Sub CancelaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                             Handles BindingNavigatorCancela.Click
        Try
            Me.BindingSource1.CancelEdit()
            ' Refresca runs before AtivaBotoes clears the flags, so it reloads the combos only
            ' when no add or edit flag is still set.
            If SalvaDados.DataTableHasChanges(Me.m_DataTable, DataRowState.Deleted) Then
                Me.BindingNavigatorRefresca.PerformClick()
            End If
            ' Emptying the table also discards rows still marked as added, modified or deleted.
            Me.m_DataTable.Clear()
            Me.AtivaBotoes(False)
            Me.PesquisaTextBox.Focus()
        Catch ex As Exception
        End Try
    End Sub
    '@-------------------------------------------------------------------------------
    ' Handles DeleteItem.Click
    ' Deleta o registro
    '@-------------------------------------------------------------------------------
    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        On Error Resume Next
        If Me.BindingSource1.Count > 0 Then
            ' The name shown for confirmation is read from the table row at the BindingSource
            ' position.
            Dim value As String = Me.m_DataTable.Rows.Item(Me.BindingSource1.Position).Item(Me.kField_Nome).ToString
            If m_Inicial.MensagemExclusao(value) = Windows.Forms.DialogResult.Yes Then
                ' Clearing mbEditItem before the removal means SalvaDataTable hands False for it
                ' to GuardaPosicaoListView.
                Me.mbEditItem = False
                Me.BindingSource1.RemoveCurrent()
                ' The removed row stays in the table as deleted until SalvaDataTable writes it and
                ' reloads the list.
                Me.SalvaDataTable()
            End If
        End If
    End Sub
    '@-------------------------------------------------------------------------------
    ' Handles BindingNavigatorRefresca.Click
    ' Refresca a base de dados do formulário
    '@-------------------------------------------------------------------------------
    Private Sub RefrescaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorRefresca.Click
        '@-- Recarrega ListBox de Códigos
        If Not (Me.mbAddNewItem OrElse Me.mbEditItem) Then
            '@-------------------------------------------------------------------------------------------
            ' Atualiza a Combobox com as inclusões realizadas por outros terminais entre Login e Refresh 
            '@-------------------------------------------------------------------------------------------
            CarregaCombox()
        End If
        ' A refresh always drops the filter and lists every product.
        m_filtro_reg = String.Empty
        LerDados()
    End Sub
    '@------------------------------------------------------------------------------------------
    ' Handles BindingNavigatorHelp.Click
    ' Chama help
    '@------------------------------------------------------------------------------------------
    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
        ' Opens the help file at this register's keyword; F1 reaches it through HelpRequested.
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Cadastro_de_Produtos)
    End Sub
    '@-------------------------------------------------------------------------------------
    ' Handles BindingNavigatorSair.Click
    ' Encerra o formulário
    '@-------------------------------------------------------------------------------------
    Private Sub SairToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
        Me.Close()
    End Sub
    '@-------------------------------------------------------------------------------------
    ' BindingNavigatorBusca_Click
    ' Limpa o Textbox
    '@-------------------------------------------------------------------------------------
    Private Sub BuscaRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorBusca.Click
        Me.PesquisaTextBox.Text = ""
        PesquisaTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Switches the form between browsing (False) and editing (True). Each button first follows
    ''' bval, then Add, Delete and Save are narrowed by maPermissao. For example, editing with
    ''' permissions 0 and 2 but not 1 enables Delete but not Save. With False both flags are
    ''' cleared, after they have been used above.
    ''' </summary>
    Private Sub AtivaBotoes(ByVal bval As Boolean)
        Me.Panel1.Enabled = bval                                'Ativo Edição do painél de cadastro

        Me.BindingNavigatorSaveItem.Enabled = bval              'Ativa botão gravar e desgravar
        Me.BindingNavigatorCancela.Enabled = bval               'Ativa botão cancelar edição
        ' Delete applies only to a loaded record, never to a new row.
        Me.BindingNavigatorDeleteItem.Enabled = (Me.mbEditItem AndAlso bval)

        Me.BindingNavigatorAddNewItem.Enabled = Not bval        'Ativa botão Incluir / Desativa Excluir
        Me.Receita_ToolStripButton.Enabled = bval
        '' Ativa os botões do navigator de acordo com a permissão
        Me.BindingNavigatorAddNewItem.Enabled = Me.BindingNavigatorAddNewItem.Enabled AndAlso _
                                                Me.maPermissao(0)
        Me.BindingNavigatorDeleteItem.Enabled = Me.BindingNavigatorDeleteItem.Enabled AndAlso _
                                                Me.maPermissao(2)
        ' Save needs bval and either add+perm(0) or edit+perm(1).
        Me.BindingNavigatorSaveItem.Enabled = Me.BindingNavigatorSaveItem.Enabled AndAlso _
                                              ((Me.maPermissao(0) AndAlso Me.mbAddNewItem) OrElse _
                                               (Me.maPermissao(1) AndAlso Me.mbEditItem))
        If Not bval Then
            Me.mbAddNewItem = bval
            Me.mbEditItem = bval
        End If
    End Sub
#End Region

#Region " REORGANIZA LISTVIEW E GROUPBOX "
    'Chama minimiza LitView
    Private Sub MaxListViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                        Handles MaxListViewButton.Click
        ' The panel can always be shown, but hiding it is refused during an add or edit.
        If Not Panel1.Visible OrElse (Not (Me.mbAddNewItem Or Me.mbEditItem)) Then
            ' The visibility before the toggle is passed, so True means the panel is about to be
            ' hidden.
            AjustaDimensoesQuadro(Panel1.Visible)
            Panel1.Visible = Not Panel1.Visible
        End If
    End Sub
    'Ajusta dimenssões do quadro
    Private Sub AjustaDimensoesQuadro(ByVal bOpcao As Boolean)
        ' With the panel hidden, the list box moves to y 27 and takes the form height less 75;
        ' with it shown, y 222 and the height less 270. The list is 55 pixels shorter than its
        ' box, so a form 700 high gives 625 and 570, or 430 and 375.
        If bOpcao Then
            Me.GroupBox1.Location = New Point(10, 27)
            Me.GroupBox1.Height = Me.Height - 75
            ToolTip1.SetToolTip(Me.MaxListViewButton, My.Resources.ALL_MINIMIZA_LISTA_ABAIXO)
            PesquisaTextBox.Focus()
            Panel1.SendToBack()
        Else
            Me.GroupBox1.Location = New Point(10, 222)
            Me.GroupBox1.Height = Me.Height - 270
            ToolTip1.SetToolTip(Me.MaxListViewButton, My.Resources.ALL_MAXIMIZA_LISTA_ABAIXO)
            Panel1.BringToFront()
        End If
        Me.ListView1.Height = Me.GroupBox1.Height - 55
    End Sub
#End Region

#Region " LISTVIEW "
    '@---------------------------------------------------------------------------------
    ' sbCarregaListView1
    ' Cria e Carrega ListView
    '@---------------------------------------------------------------------------------
    Private Sub CarregaListView1(ByRef dt As DataTable)
        ' Clears items and columns and recreates eleven columns; their order must match the item
        ' text and the ten subitems added by IncluiItemsListView1.
        With Me.ListView1
            '' Remove dados da ListView
            .Clear()
            '' Connfigura ListView1
            .SmallImageList = My.Forms.MDIParent1.ImageList_Produtos
            .View = View.Details
            .FullRowSelect = True
            .MultiSelect = False
            .GridLines = True
            .HideSelection = False

            .Columns.Add(My.Resources.ALL_TIT_DESCRICAO, 295, HorizontalAlignment.Left)
            .Columns.Add(My.Resources.ALL_TIT_CODIGO, 62, HorizontalAlignment.Right)
            .Columns.Add(My.Resources.ALL_COL_LISTVIEW_UNID, 58, HorizontalAlignment.Left)
            .Columns.Add(My.Resources.ALL_COL_LISTVIEW_PRECOVENDA, 98, HorizontalAlignment.Right)
            .Columns.Add(My.Resources.F17_COL_LISTVIEW_ALIQUOTA, 65, HorizontalAlignment.Right)
            .Columns.Add(My.Resources.ALL_TIT_DESATIVADO, 84, HorizontalAlignment.Center)
            .Columns.Add(My.Resources.F17_COL_LISTVIEW_ENVIARPEDIDO, 105, HorizontalAlignment.Center)
            .Columns.Add(My.Resources.F17_COL_LISTVIEW_OBSPEDIDO, 93, HorizontalAlignment.Center)
            .Columns.Add(My.Resources.F17_COL_LISTVIEW_CTRESTOQUE, 95, HorizontalAlignment.Center)
            .Columns.Add(My.Resources.F17_COL_LISTVIEW_TAXASERV, 103, HorizontalAlignment.Center)
            .Columns.Add("Tem Receita", 103, HorizontalAlignment.Center)
            Me.IncluiItemsListView1(dt)
        End With
    End Sub

    ''' <summary>
    ''' Turns each row into a ListView item: the name as text, then code, unit, formatted price,
    ''' rate and six flags. The id is stored twice, in Name for IndexOfKey lookups and in Tag for
    ''' ListView1_Click.
    ''' </summary>
    Private Sub IncluiItemsListView1(ByVal dt As DataTable)
        '' CARREGA SUBLISTVIEW COM REGISTROS DO DATATABLE
        Dim f As New System.Drawing.Font("Wingdings", 12, Drawing.FontStyle.Regular)
        Dim c_atv As Drawing.Color = Drawing.Color.Brown
        Dim c_den As Drawing.Color = Drawing.Color.Black
        Dim c_bkg As Drawing.Color = Drawing.Color.FromArgb(192, 255, 192)
        With Me.ListView1
            ' Percorre dados do DataTable e adiciona no ListView
            Dim vl_preco As Decimal = 0
            Dim sIcone As String = String.Empty
            For Each Dr As DataRow In dt.Rows
                ' INCLUI ITEM NO LISTVIEW A PARTIR DO NOME
                Dim lvLine As New ListViewItem(Dr(Me.kField_Nome).ToString, 0)
                ' Without this, the per-subitem colors and font would be ignored.
                lvLine.UseItemStyleForSubItems = False
                lvLine.Name = Dr.Item(Me.kCampoPrmKey).ToString
                ' INCLUI ITEM NO LISTVIEW A PARTIR DO ID
                lvLine.SubItems.Add(Dr.Item(Me.kCampoPrmKey).ToString)
                lvLine.SubItems.Add(Dr.Item(Me.kField_Unidade).ToString)
                ' INCLUI ITEM NO LISTVIEW A PARTIR DO PREÇO
                Try
                    ' A price that cannot be converted, such as DBNull, is listed as 0.
                    vl_preco = CDec(Dr.Item(Me.kField_Preco))
                Catch ex As Exception
                    vl_preco = 0
                End Try
                lvLine.SubItems.Add(vl_preco.ToString("###,###,##0.00"))
                lvLine.SubItems.Add(Dr.Item(Me.kField_Aliquota).ToString)
                ' INCLUI ITEM NO LISTVIEW A PARTIR DO DESATIVADO
                If CBool(Dr.Item(Me.kField_Desativado)) Then
                    lvLine.SubItems.Add(Chr(254), c_atv, c_bkg, f)
                Else
                    lvLine.SubItems.Add(Chr(168), c_den, c_bkg, f)
                End If
                ' INCLUI ITEM NO LISTVIEW A PARTIR DO ENVIARPEDIDO
                If CBool(Dr.Item(Me.kField_EnviarPedido)) Then
                    lvLine.SubItems.Add(Chr(254), c_atv, c_bkg, f)
                Else
                    lvLine.SubItems.Add(Chr(168), c_den, c_bkg, f)
                End If
                If CBool(Dr.Item(Me.kField_ObsPedido)) Then
                    lvLine.SubItems.Add(Chr(254), c_atv, c_bkg, f)
                Else
                    lvLine.SubItems.Add(Chr(168), c_den, c_bkg, f)
                End If
                If CBool(Dr.Item(Me.kField_ControlarEstoque)) Then
                    lvLine.SubItems.Add(Chr(254), c_atv, c_bkg, f)
                Else
                    lvLine.SubItems.Add(Chr(168), c_den, c_bkg, f)
                End If
                If CBool(Dr.Item(Me.kField_IncideTxServico)) Then
                    lvLine.SubItems.Add(Chr(254), c_atv, c_bkg, f)
                Else
                    lvLine.SubItems.Add(Chr(168), c_den, c_bkg, f)
                End If
                If CBool(Dr.Item("TemReceita")) Then
                    lvLine.SubItems.Add(Chr(254), c_atv, c_bkg, f)
                Else
                    lvLine.SubItems.Add(Chr(168), c_den, c_bkg, f)
                End If

                ' The product's own icon wins; an empty one falls back to the group's icon, and
                ' with neither the image at index 0 is used.
                sIcone = Dr.Item(Me.kField_Icone_Produto).ToString.Trim
                If sIcone.Equals(String.Empty) Then
                    sIcone = Dr.Item(Me.kField_Icone_Grupo).ToString.Trim
                End If
                If sIcone.Length > 0 Then
                    lvLine.ImageKey = sIcone

                Else
                    lvLine.ImageIndex = 0
                End If

                ' INCLUI ITEM NO LISTVIEW A PARTIR DO ID NO TAG
                lvLine.Tag = Dr.Item(Me.kCampoPrmKey)
                .Items.Add(lvLine)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Selecting an item loads that product through LerRegistro, which may first ask about pending
    ''' edits.
    ''' </summary>
    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        '' Manda selecionar o registro nos controles
        If ListView1.SelectedItems.Count > 0 Then
            LerRegistro(CInt(ListView1.SelectedItems(0).Tag))
        End If
    End Sub
    '@-----------------------------------------------------------------------
    ' Handles ListView1.KeyDown 
    ' ENTER carrega o registro, DELETE carrega e exclui o registro 
    '@-----------------------------------------------------------------------
    Private Sub ListView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyValue = Keys.Enter Then
            ListView1_Click(sender, New System.EventArgs)
        ElseIf e.KeyValue = Keys.Delete Then
            ' Delete first loads the item so the delete handler acts on it; without permission 2
            ' only the load happens.
            ListView1_Click(sender, New System.EventArgs)
            If Me.maPermissao(2) Then BindingNavigatorDeleteItem_Click(sender, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Removes the item whose Name equals Id; a key not in the list gives -1 and nothing is
    ''' removed.
    ''' </summary>
    Private Sub ExcluiItemListView(ByVal Id As String)
        '' Exclui Item da ListView
        On Error Resume Next
        Dim i As Integer
        With Me.ListView1
            i = .Items.IndexOfKey(Id)
            If i > -1 Then
                .Items.Item(i).Remove()
            End If
        End With
    End Sub
    '@---------------------------------------------------------------------------
    ' ListView1_ColumnClick
    ' Ordena a ListView pela coluna clicada
    '@---------------------------------------------------------------------------
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

        ' m_SortingColumn is handed to the shared sorter together with the clicked column index.
        Call SortListView.Sort(Me.ListView1, Me.m_SortingColumn, e.Column)

    End Sub
#End Region

#Region " TEXTBOX PESQUISA "
    '@-----------------------------------------------------------------------
    ' Handles PesquisaTextBox.TextChanged
    ' Busca algum registro de acordo com o que é digitado na Pesquisa
    '@-----------------------------------------------------------------------
    Private Sub PesquisaTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PesquisaTextBox.TextChanged
        ' Se algum registro for encontrado, seleciona e carrega os itens na ListView
        On Error Resume Next
        ' Each keystroke moves the selection to the item BuscaIndexItem returns without loading
        ' it; -1 leaves the selection alone.
        Dim index As Integer = c_ListView.BuscaIndexItem(ListView1, PesquisaTextBox.Text)
        If index > -1 Then
            With ListView1.Items.Item(index)
                .Focused = True
                .Selected = True
                .EnsureVisible()
            End With
        End If
    End Sub
    '@-----------------------------------------------------------------------
    ' PesquisaTextBox_TextBox_KeyDown
    ' Se pressionado seta para baixo, joga o foco para ListView1
    '@-----------------------------------------------------------------------
    Private Sub PesquisaTextBox_TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PesquisaTextBox.KeyDown
        If e.KeyValue = Keys.Down Then
            ListView1.Focus()
        End If
    End Sub
    '@-----------------------------------------------------------------------
    ' PesquisaTextBox_KeyPress
    ' Se o ENTER for acionado foca o Primeiro registro da ListView 
    '@-----------------------------------------------------------------------
    Private Sub PesquisaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PesquisaTextBox.KeyPress
        '' Nome do produto mais parecido com o texto digitado pelo usuário
        On Error Resume Next
        ' Enter with text jumps to the match, puts its name in the box and loads it; with no match
        ' the box is cleared. Enter on empty text loads nothing.
        If Asc(e.KeyChar) = Windows.Forms.Keys.Enter Then
            If PesquisaTextBox.Text <> "" Then
                Dim index As Integer = c_ListView.BuscaIndexItem(ListView1, PesquisaTextBox.Text)
                If index > -1 Then
                    With ListView1.Items.Item(index)
                        ' Replacing the text raises TextChanged, which searches again for the full
                        ' name.
                        PesquisaTextBox.Text = .SubItems(0).Text
                        .Focused = True
                        .Selected = True
                        .EnsureVisible()
                    End With
                    ' Manda selecionar o registro nos controles
                    ListView1_Click(sender, New System.EventArgs)
                Else
                    PesquisaTextBox.Text = ""
                    PesquisaTextBox.Focus()
                End If
            End If
            ' The Enter key is consumed so the box does not process it further.
            e.KeyChar = Chr(0)
            e.Handled = True
        End If
    End Sub
#End Region

#Region " COMBOBOX "

    ''' <summary>
    ''' Fills the unit, group and local combos on one open connection, with ids as values and names
    ''' as display text. Units are sorted by name, groups and locals by id, which is what the
    ''' indices in mi_ult_grupo and mi_ult_local refer to. Errors are ignored and the connection is
    ''' always closed.
    ''' </summary>
    Private Sub CarregaCombox()
        Try
            m_Cn.Open()
            Dim sSql As String

            sSql = "SELECT Id_Un, Unidade FROM Unidade_Medidas ORDER BY Unidade;"
            Oper_Dados.CarregaComboBox(Unidade_ComboBox, m_Cn, sSql, _
                                       Me.kField_Id_Un, Me.kField_Unidade, _
                                       0, -1, FlatStyle.System)

            sSql = "SELECT Id_Grupo, Grupo FROM Grupos ORDER BY Id_Grupo;"
            Oper_Dados.CarregaComboBox(Grupo_ComboBox, m_Cn, sSql, _
                                       Me.kField_Id_Grupo, "Grupo", _
                                       0, -1, FlatStyle.System)
            sSql = "SELECT Id_Local, Nome FROM Locais ORDER BY Id_Local;"
            Oper_Dados.CarregaComboBox(Local_ComboBox, m_Cn, sSql, _
                                       Me.kField_Id_Local, Me.kField_Nome, _
                                       0, -1, FlatStyle.System)

        Catch ex As Exception
        Finally
            m_Cn.Close()
        End Try
    End Sub
#End Region

#Region " BOTÕES DE RELATÓRIOS "

    Private Sub Print40c_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorPrint1.Click
        ' Asks first with No as the default button; only Yes builds the 40-column report.
        If MessageBox.Show _
            (My.Resources.ALL_MSG_CONF_RELAT_40COL, My.Resources.ALL_TIT_CONF_RELAT_40COL, _
             MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
             Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            With New Relatorios
                Call .CadastroProdutos()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Opens the report viewer with a fixed size, the report file, its data source name and a query
    ''' over the whole Produtos table ordered by name; the active list filter does not apply.
    ''' </summary>
    Private Sub PrintA4_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorPrint2.Click
        '' Impressão formato A4
        With New AbrirReportViewer
            ' Passa informações sobre o relatório para o formulário
            .LarguraFormulario = 850
            .AlturaFormulario = 660
            .ArquivoRelatorio = "CadastroProdutos.rdlc"
            .DataSource = "DB_ComandaDataSet1_qry_Produtos"
            .StringSql = String.Format("SELECT * FROM {0} ORDER BY Nome", Me.kNomeTabela)
            .TituloFormulario = My.Resources.F17_TIT_RELATORIO_CADASTRO
            '' Abre o visualizador de relatório
            .AbrirfrmReportViewer()
        End With

    End Sub

#End Region

    ''' <summary>
    ''' Picks an image for the product and copies it into the imgProd folder under the work folder.
    ''' Only the file name is kept in Icone_Produto, so the list later finds the image by that name.
    ''' The dialog starts in that folder with the current icon name and accepts names of files that
    ''' do not exist; any error is skipped.
    ''' </summary>
    Private Sub SelecDiretorio_Click(ByVal sender As Object, ByVal eventArgs As System.EventArgs) _
                                    Handles SelecDiretorio.Click
        On Error Resume Next

        Dim diretorio As String = AddPath(m_Inicial.gsPastaTrabalho, "\imgProd\")

        With New OpenFileDialog 'cria um objeto com base no conjunto de propriedades baixo
            .Title = My.Resources.ALL_MSG_SELECIONE_ARQUIVO
            .InitialDirectory = diretorio
            .Filter = "Arquivos (*.ico;*.png;*.jpg)|*.ico;*.png;*.jpg|Todos Arquivos (*.*)|*.*"
            .FileName = Me.Icone_Produto.Text
            .ShowReadOnly = False
            .CheckFileExists = False
            .CheckPathExists = True

            If .ShowDialog = DialogResult.OK Then
                ' With no separator, i is -1 and the whole name is kept. "C:\img\cafe.png" gives
                ' "cafe.png" (the system's separator: "/" under Mono on Linux).
                Dim i As Integer = .FileName.LastIndexOf(IO.Path.DirectorySeparatorChar)                  'Pega o último \ no caminho da figura
                Me.Icone_Produto.Text = .FileName.Substring(i + 1)              'Pega o nome do arquivo 
                ' Copies from the chosen path into the work folder under the same file name.
                m_Inicial.TransfereArquivo(.FileName, diretorio & Me.Icone_Produto.Text)        'Transfere o arquivo para a pasta do programa
                Me.mbAlterouIcone = True
            End If
        End With
    End Sub

#Region " Filtro "

    ''' <summary>
    ''' Builds m_filtro_reg from the group/local dialog and reloads the list. TipoFiltro 0 filters
    ''' by group, 1 by local and 2 by both; any other value leaves the filter empty and lists
    ''' everything. For group 3 the clause is " AND p.id_grupo = 3". Cancel keeps the current filter
    ''' and list.
    ''' </summary>
    Private Sub Filtro_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BindingNavigatorFiltro.Click
        Dim frmSelec As frmSelecFiltroGrupoLocal
        Dim rEscolha As System.Windows.Forms.DialogResult = Windows.Forms.DialogResult.Cancel
        Dim tfiltro As Integer = 0
        Dim idGrupo As Integer = 0
        Dim idLocal As Integer = 0

        ' The dialog receives both combos to offer their entries.
        frmSelec = New frmSelecFiltroGrupoLocal(Me.Grupo_ComboBox, Me.Local_ComboBox)

        rEscolha = frmSelec.ShowDialog()
        tfiltro = frmSelec.TipoFiltro
        idGrupo = frmSelec.FiltroGrupo
        idLocal = frmSelec.FiltroLocal
        ''Release form object
        frmSelec = Nothing

        If rEscolha = Windows.Forms.DialogResult.OK Then
            m_filtro_reg = String.Empty
            ' Filtro por grupo
            If tfiltro = 0 Then
                m_filtro_reg = " AND p.id_grupo = " & idGrupo
                ' Filtro por local
            ElseIf tfiltro = 1 Then
                m_filtro_reg = " AND p.id_local = " & idLocal
                ' Filtro por grupo e local
            ElseIf tfiltro = 2 Then
                m_filtro_reg = " AND p.id_grupo = " & idGrupo & " AND p.id_local = " & idLocal
            End If
            LerDados(m_filtro_reg)
        End If
    End Sub

#End Region

#Region " Receitas "

    ''' <summary>
    ''' Opens the recipe form for the product at the BindingSource position and shares m_Cn with it.
    ''' The button is enabled only while a record is loaded or added, since AtivaBotoes ties it to
    ''' bval.
    ''' </summary>
    Private Sub Receita_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles Receita_ToolStripButton.Click
        Try
            frmReceitas.ConexaoDB = Me.m_Cn
            frmReceitas.Id_Produto = CInt(Me.m_DataTable.Rows(Me.BindingSource1.Position).Item(Me.kCampoPrmKey))
            frmReceitas.NomeProduto = Me.m_DataTable.Rows(Me.BindingSource1.Position).Item(Me.kField_Nome).ToString()
            frmReceitas.MdiParent = My.Forms.MDIParent1
            frmReceitas.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Unchecking Enviar Pedido also unchecks and disables Observar Pedido, so ObsPedido is cleared
    ''' whenever EnviarPedido is cleared here.
    ''' </summary>
    Private Sub EnviarPedido_CheckBox_CheckedChanged(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) _
                                Handles EnviarPedido_CheckBox.CheckedChanged
        If Not Me.EnviarPedido_CheckBox.Checked Then Me.ObservarPedido_CheckBox.Checked = False
        ' Habilita ou desabilita o CheckBox de acordo com a coluna Envia Pedido.
        Me.ObservarPedido_CheckBox.Enabled = Me.EnviarPedido_CheckBox.Checked
    End Sub

End Class
