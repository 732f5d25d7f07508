' Maintains client records in a database through OleDb, with a searchable list of clients beside
' an edit panel for one client at a time. LerDados fills ListView1 with a summary query. Picking
' an item passes its key to LerRegistro, which loads that single row into m_DataTable, and the
' controls edit it through BindingSource1. Saving goes through SalvaDataTable, which writes the
' table and rebuilds the list. Every read or write opens and closes the shared m_Cn itself. The
' mode flags and maPermissao decide, in AtivaBotoes, which toolbar buttons are enabled. Pending
' edits are offered for saving before another row is loaded or the form closes.
Imports System.Data.OleDb
Imports Comanda.Oper_Dados
Imports Comanda.Oper_Diversas
Imports Comanda.SalvaDados
Imports Comanda.ConfigForm
Imports Comanda.Conexao
Imports Comanda.SortListView
Imports Comanda.c_ListView
Imports Comanda.Permissao
Imports Comanda.PosicaoListView

Public Class frmCadastroClientes
    Private Const kNomeTabela As String = "Clientes"
    Private Const kCampoPrmKey As String = "Id_Cliente"
    ''' <summary>
    ''' Both masks' formatted lengths match the MaxLength values set when the checkbox changes: 18
    ''' characters for CNPJ and 14 for CPF.
    ''' </summary>
    Private Const kMascCNPJ As String = "##\.###\.###\/####\-##"
    Private Const kMascCPF As String = "###\.###\.###\-##"

    ''' <summary>
    ''' Shared by every method here; each opens it just before its query and closes it in Finally,
    ''' so it is closed between operations.
    ''' </summary>
    Private m_Cn As New OleDbConnection
    Private m_DataTable As New DataTable

    ''' <summary>
    ''' Key column name, handed to SalvaDados.SalvaDataTable for both of its key arguments.
    ''' </summary>
    Private oPrimaryKey() As Object = {kCampoPrmKey}

    ''' <summary>
    ''' Editing mode: mbAddNewItem is True while a new row is being entered, and mbEditItem while a
    ''' loaded row is shown; AtivaBotoes(False) clears both.
    ''' </summary>
    Private mbAddNewItem As Boolean = False
    Private mbEditItem As Boolean = False

    ''' <summary>
    ''' Filled by LerPermissoes; as used here, index 0 allows adding, 1 editing, 2 deleting and 3
    ''' printing.
    ''' </summary>
    Private maPermissao(3) As Boolean
    ''' <summary>
    ''' Passed to both LerConfigForm and SalvaConfigForm.
    ''' </summary>
    Private maDimensaoForm() As Integer = {50, 50, 569, 705}
    ''' <summary>
    ''' -1 means no client was requested; any other value set through PosicionarCliente before the
    ''' form loads is opened at the end of Load.
    ''' </summary>
    Private miIdCliente As Integer = -1

    Public WriteOnly Property PosicionarCliente() As Integer
        Set(ByVal value As Integer)
            miIdCliente = value
        End Set
    End Property

    Private Sub frmCadastroClientes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = My.Resources.Clientes_ico

        LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        Try
            'abre conexão
            If Not AbreConexaoBancoDados(m_Cn, True, Nothing) Then
                ' An exception with an empty message aborts the rest of loading without showing a
                ' box, because the handler below only displays non-empty messages.
                Throw New Exception(String.Empty)
            End If

            LerPermissoes()

            m_Cn.Close()

            LerDados()
            ' Called with the default -1 so m_DataTable gets its columns, key and defaults before
            ' BindingSource1 and the control bindings are attached to it.
            LerRegistro()
            BindingSource1.DataSource = m_DataTable
            BindingNavigator1.BindingSource = BindingSource1

            AssociarDataBinding()

            If miIdCliente > -1 Then LerRegistro(miIdCliente)

        Catch ex As Exception
            If ex.Message <> String.Empty Then MessageBox.Show(ex.Message, "frmCadastroClientes.Load")
        End Try

        ' The CNPJ/CPF handlers are attached only for Portuguese, and CNPJ_CPF.KeyPress is also
        ' handled by Codigo_KeyPress, so in these languages both handlers run for each key.
        If m_Inicial.gs_language.Equals("pt") OrElse m_Inicial.gs_language.Equals("pt-BR") Then
            AddHandler PessoaJuridicaCheckBox.CheckedChanged, AddressOf PessoaJuridicaCheckBox_CheckedChanged
            AddHandler CNPJ_CPF.KeyPress, AddressOf CNPJ_CPF_KeyPress
        End If

    End Sub

    Private Sub frmCadastroClientes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Codigo.MaxLength = 13
        If m_Inicial.gbLiberarWidthForm = True Then
            ' A zero size removes the maximum-size limit, so the form can be widened.
            Me.MaximumSize = New Size(0, 0)
        End If
    End Sub

#Region "Form Events"

    Private Sub Formulario_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode.Equals(Keys.F10) Then BindingNavigatorSair.PerformClick()
    End Sub

    Private Sub frmCadastro_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors are ignored so that closing is never blocked by an exception.
        On Error Resume Next

        e.Cancel = False
        ' Pushes the current control values into the row so DataTableHasChanges can see them.
        BindingSource1.EndEdit()

        'verifica a existência de dados no DataSet
        If DataTableHasChanges(m_DataTable, 0) Then
            ' Modified rows without edit permission end the check with Cancel still False, so the
            ' form closes without saving them.
            If AlterarNaoPermitido() Then Exit Sub

            Select Case MessageBox.Show(My.Resources.ALL_MSG_DESEJA_SALVAR, My.Resources.ALL_TIT_SALVA_ALTERACAO, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    BindingNavigatorSaveItem_Click(BindingNavigatorSaveItem, New EventArgs())
                    ' If the save left changes unsaved (for example DadosOK failed), the form
                    ' stays open.
                    e.Cancel = DataTableHasChanges(m_DataTable, 0)
                Case Windows.Forms.DialogResult.No

                Case Else
                    ' Cancel keeps the form open with its edits.
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SalvaConfigForm(Me, maDimensaoForm, Nothing)

        m_Cn.Dispose()

        Me.Dispose()
    End Sub

    Private Sub frmFormulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        BindingNavigatorHelp.PerformClick()
    End Sub

#End Region

    Private Sub AssociarDataBinding()
        'codigo
        Try
            Codigo.DataBindings.Add(New Binding("Text", BindingSource1, "Codigo", True))
            Nome.DataBindings.Add(New Binding("Text", BindingSource1, "Nome", True))
            PessoaJuridicaCheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, "PessoaJuridica", True))
            CNPJ_CPF.DataBindings.Add(New Binding("Text", BindingSource1, "CNPJ_CPF", True))
            CI.DataBindings.Add(New Binding("Text", BindingSource1, "CI", True))
            ' Shows the delivery rate with group and two decimal places in the current culture,
            ' writes it back only on validation, and shows 0 for a null value.
            TaxaEntrega.DataBindings.Add(New Binding("Text", BindingSource1, "TaxaEntrega", True, DataSourceUpdateMode.OnValidation, 0, "###,###,##0.00"))
            TaxaServico.DataBindings.Add(New Binding("Text", BindingSource1, "TaxaServico", True))
            Endereco.DataBindings.Add(New Binding("Text", BindingSource1, "Endereco", True))
            Bairro.DataBindings.Add(New Binding("Text", BindingSource1, "Bairro", True))
            Municipio.DataBindings.Add(New Binding("Text", BindingSource1, "Municipio", True))
            UF.DataBindings.Add(New Binding("Text", BindingSource1, "UF", True))
            ' The postal code uses an empty string for null and is also written back only on
            ' validation.
            CEP.DataBindings.Add(New Binding("Text", BindingSource1, "CEP", True, DataSourceUpdateMode.OnValidation, "", "#####-###"))
            Telefone.DataBindings.Add(New Binding("Text", BindingSource1, "Telefone", True))
            Celular.DataBindings.Add(New Binding("Text", BindingSource1, "Celular", True))
            EMail.DataBindings.Add(New Binding("Text", BindingSource1, "EMail", True))
            Obs.DataBindings.Add(New Binding("Text", BindingSource1, "Obs", True))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroClientes.AssociarDataBinding")
        End Try
    End Sub

    Private Sub LerPermissoes()
        ' Fills maPermissao for this screen from the user's level and role; only the print button
        ' is set here, the rest is applied in AtivaBotoes.
        LerPermissaoCadastro(m_Cn, m_Inicial.gidNivel, m_Inicial.gidPapel, 1170, maPermissao)
        BindingNavigatorPrint1.Enabled = maPermissao(3)
    End Sub

    Private Function AlterarNaoPermitido() As Boolean
        On Error Resume Next

        ' Only rows in the Modified state count, so a new Added row never counts as a forbidden
        ' change; any error leaves the result False.
        AlterarNaoPermitido = (DataTableHasChanges(m_DataTable, DataRowState.Modified) AndAlso Not maPermissao(1))
    End Function

    Private Sub LerDados()
        Dim msg As String
        Dim sSQL As String

        'lê dados conforme o status
        'mostra somente os clientes que serão editaveis
        sSQL = String.Format("SELECT Id_Cliente, Codigo, Nome, CNPJ_CPF, Celular, Telefone FROM Clientes WHERE Id_Cliente > {0} ORDER BY Nome", 200000)

        Try
            m_Cn.Open()
            Dim dt As DataTable = GetDataTable(m_Cn, sSQL)
            CarregaListView1(dt)
            dt.Dispose()
        Catch ex As Exception
            msg = ex.Message
            MessageBox.Show(msg, "frmCadastroClientes.LerDados")
        Finally
            m_Cn.Close()
        End Try

        ' The list is rebuilt with the edit panel disabled and both mode flags cleared.
        AtivaBotoes(False)
    End Sub

    Private Sub LerRegistro(Optional ByVal Id_Cliente As Integer = -1)
        Dim msg As String
        Dim sSQL As String

        'verifica a existência de dados no dataset
        ' After a successful save the record asked for is loaded; a failed one keeps its edits.
        If SalvouAlteração() AndAlso DataTableHasChanges(m_DataTable, 0) Then Exit Sub

        'limpa o dataset
        Try
            ' Clearing failures are ignored so the reload can still run.
            If m_DataTable.Rows.Count > 0 Then m_DataTable.Clear()
        Catch ex As Exception

        End Try

        sSQL = "SELECT Id_Cliente, Codigo, Nome, PessoaJuridica, CNPJ_CPF, CI, TaxaEntrega, TaxaServico, Endereco, Bairro, Municipio, UF, CEP, Telefone, Celular, EMail, Obs FROM Clientes WHERE Id_Cliente = @Id_Cliente"

        Try
            m_Cn.Open()

            'carrega datatable
            GetDataTable(m_DataTable, m_Cn, sSQL, "@Id_Cliente", Id_Cliente)

            'seta primary key
            With m_DataTable
                ' A negative seed and step give new rows keys -1, -2 and so on, so they cannot
                ' collide with listed clients, whose keys are above 200000.
                .PrimaryKey = New DataColumn() {m_DataTable.Columns(kCampoPrmKey)}
                With .Columns(kCampoPrmKey)
                    .AutoIncrement = True
                    .AutoIncrementSeed = -1
                    .AutoIncrementStep = -1
                    .Unique = True
                End With
                ' Mono cannot show an empty (DBNull) flag in PessoaJuridicaCheckBox when the new row becomes
                ' current, and the boxes after it would keep the last client's text.
                .Columns("PessoaJuridica").DefaultValue = False
            End With

            ' No row comes back for -1 or an unknown key, so the table stays empty and the buttons
            ' keep their previous state.
            If m_DataTable.Rows.Count > 0 Then
                mbEditItem = True
                AtivaBotoes(True)

                Dim index As Integer
                index = BindingSource1.Find(kCampoPrmKey, Id_Cliente)
                BindingSource1.Position = index
                ' Marks the freshly loaded row unchanged, so DataTableHasChanges reports only the
                ' user's own edits.
                m_DataTable.AcceptChanges()

                ' With mbEditItem now True, MaxListViewButton_Click still toggles here because its
                ' first test lets a hidden panel be shown.
                If Not Panel1.Visible Then MaxListViewButton.PerformClick()
            End If

        Catch ex As Exception
            msg = ex.Message
            MessageBox.Show(msg, "frmCadastroClientes.LerRegistro")
        Finally
            m_Cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' True only when the user chose Yes, DadosOK passed and the save ran; LerRegistro then loads
    ''' the requested record unless the save failed. No changes, No, or edits without permission all return
    ''' False.
    ''' </summary>
    Private Function SalvouAlteração() As Boolean
        On Error Resume Next
        ' Commits control edits so the change check below includes them.
        BindingSource1.EndEdit()

        If DataTableHasChanges(m_DataTable, 0) Then
            If AlterarNaoPermitido() Then
                ' Edits to a loaded row without edit permission are discarded silently and the
                ' function returns False.
                BindingSource1.CancelEdit()
                Exit Function
            End If

            Select Case MessageBox.Show(My.Resources.ALL_MSG_DESEJA_SALVAR, _
              My.Resources.ALL_TIT_SALVA_ALTERACAO, _
              MessageBoxButtons.YesNo, _
              MessageBoxIcon.Question, _
              MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    If DadosOK() Then
                        ' Validate forces the OnValidation bindings, such as TaxaEntrega, to write
                        ' into the row before it is saved.
                        Me.Validate()
                        SalvaDataTable()
                        SalvouAlteração = True
                    End If

                Case Windows.Forms.DialogResult.No
                    BindingSource1.CancelEdit()
                Case Else
                    Exit Function
            End Select
        End If
    End Function

    Private Sub SalvaDataTable()
        Dim msg As String
        Dim iPosicaoListView As Integer

        'verifica a existência de dados no dataset
        If Not DataTableHasChanges(m_DataTable, 0) Then Exit Sub

        'guarda posiçao do listview
        iPosicaoListView = GuardaPosicaoListView(ListView1, mbAddNewItem, mbEditItem, Me.Codigo.Text)

        Try
            m_Cn.Open()
            SalvaDados.SalvaDataTable(m_Cn, m_DataTable, kNomeTabela, Nothing, oPrimaryKey, oPrimaryKey)
        Catch ex As Exception
            msg = ex.Message
            MessageBox.Show(msg)
        Finally
            m_Cn.Close()
        End Try

        LerDados()
        'posiciona listview
        RetornaPosicaoListView(ListView1, iPosicaoListView, mbAddNewItem)

        AtivaBotoes(False)
    End Sub

#Region "Toolstrip Itens"

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        ' The edit panel must be visible before a new row is entered.
        If Not Panel1.Visible Then MaxListViewButton.PerformClick()

        Try
            BindingSource1.AddNew()
            ' Mono's BindingSource.AddNew leaves Position where it was; .NET moves it to the new row.
            BindingSource1.Position = BindingSource1.Count - 1
            mbAddNewItem = True
            mbEditItem = False
            AtivaBotoes(True)

            ' Defaults are set after the new row is current, so they go into that row through the
            ' bindings.
            AtribuiValorPadrao()
            Codigo.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub AtribuiValorPadrao()
        ' Setting Checked to its current value raises no CheckedChanged, so switching it on and
        ' then off forces the handler to put the label and MaxLength into the CPF state for the
        ' new row.
        PessoaJuridicaCheckBox.Checked = True
        PessoaJuridicaCheckBox.Checked = False
        TaxaEntrega.Text = "0"
        TaxaServico.Text = "0"
    End Sub

    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click
        Try
            'adição de items
            If DadosOK() Then
                ' Moving focus off the edited control lets it validate, so its binding writes the
                ' value before EndEdit.
                PesquisaTextBox.Focus()
                Me.Validate()
                BindingSource1.EndEdit()

                SalvaDataTable()
                ' Also resets the buttons when SalvaDataTable found nothing to save and returned
                ' early.
                AtivaBotoes(False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Function DadosOK() As Boolean
        DadosOK = False

        ' Blank rates become "0" before any check, so a saved row never has an empty rate.
        If TaxaEntrega.Text.Trim.Length = 0 Then TaxaEntrega.Text = "0"

        If TaxaServico.Text.Trim.Length = 0 Then TaxaServico.Text = "0"

        If Me.Codigo.Text.Trim.Length = 0 Then
            MessageBox.Show(My.Resources.F08_MSG_CODCLI_EM_BRANCO, _
                      My.Resources.F08_TIT_CODCLI_EM_BRANCO, _
                      MessageBoxButtons.OK, _
                      MessageBoxIcon.Asterisk)
            Me.Codigo.Focus()

        ElseIf Me.Nome.Text.Trim.Length = 0 Then
            MessageBox.Show(My.Resources.F08_MSG_NOMECLI_EM_BRANCO, _
                      My.Resources.F08_TIT_NOMECLI_EM_BRANCO, _
                      MessageBoxButtons.OK, _
                      MessageBoxIcon.Asterisk)
            Me.Nome.Focus()

        ElseIf m_Inicial.gs_language.Equals("pt-BR") Then
            Dim scMsg As String = String.Empty
            DadosOK = Valida_CNPJ_CPF(scMsg)

            If Not DadosOK Then
                ' No message is shown while the checkbox has focus, so toggling the person type
                ' does not trigger a CPF/CNPJ complaint.
                If Not Me.PessoaJuridicaCheckBox.Focused Then
                    MessageBox.Show(scMsg)
                    Me.CNPJ_CPF.Focus()
                End If
            End If

        Else
            DadosOK = True

        End If

        If Not DadosOK Then
            ' On failure a loaded row's edits are rolled back, but a new row keeps its values so
            ' the user can correct them.
            If Not mbAddNewItem Then BindingSource1.CancelEdit()
        End If

    End Function

    Private Sub CancelaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorCancela.Click
        Try
            BindingSource1.CancelEdit()

            ' Pending deletions make the list refresh before the table is emptied.
            If DataTableHasChanges(m_DataTable, DataRowState.Deleted) Then BindingNavigatorRefresca.PerformClick()

            ' Emptying the table leaves nothing bound, and AtivaBotoes(False) disables the panel.
            m_DataTable.Clear()
            AtivaBotoes(False)

            PesquisaTextBox.Focus()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        On Error Resume Next

        If BindingSource1.Count = 0 Then Exit Sub

        Dim sNome As String
        ' The name is read by the binding position from the table, which holds at most the one
        ' loaded row.
        sNome = m_DataTable.Rows(BindingSource1.Position)("Nome").ToString

        If m_Inicial.MensagemExclusao(sNome) = System.Windows.Forms.DialogResult.Yes Then
            ' RemoveCurrent marks the row deleted, and SalvaDataTable writes that deletion and
            ' rebuilds the list.
            BindingSource1.RemoveCurrent()
            SalvaDataTable()
        End If
    End Sub

    Private Sub RefrescaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorRefresca.Click
        LerDados()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
        System.Windows.Forms.Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Cadastro_de_Clientes)
    End Sub

    Private Sub SairToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
        Me.Close()
    End Sub

    Private Sub BuscaRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorBusca.Click
        PesquisaTextBox.Text = ""
        PesquisaTextBox.Focus()
    End Sub

#End Region

#Region "Controls Events"

    Private Sub Codigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codigo.KeyPress, CNPJ_CPF.KeyPress
        ' Code and CNPJ/CPF keys are filtered with mode 0; the rate fields below use mode 1 and
        ' also SoUmaDecimal, which is given the field's current text.
        SoNumero(e.KeyChar, 0, "")
    End Sub

    Private Sub TaxaEntrega_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TaxaEntrega.KeyPress, TaxaServico.KeyPress
        SoNumero(e.KeyChar, 1, "")
        SoUmaDecimal(e.KeyChar, DirectCast(sender, TextBox).Text)
    End Sub

    Private Sub TaxaEntrega_Leave(sender As Object, e As EventArgs) Handles TaxaEntrega.Leave
    End Sub

#End Region

#Region "ListView"

    Private Sub AtivaBotoes(ByVal bval As Boolean)
        Panel1.Enabled = bval
        BindingNavigatorSaveItem.Enabled = bval
        BindingNavigatorCancela.Enabled = bval
        ' Example: a loaded row with permissions add on, edit off, delete on gives Delete enabled,
        ' Save disabled and Add disabled.
        BindingNavigatorDeleteItem.Enabled = (mbEditItem AndAlso bval)

        BindingNavigatorAddNewItem.Enabled = Not bval

        Me.BindingNavigatorAddNewItem.Enabled = ((Me.BindingNavigatorAddNewItem.Enabled) AndAlso maPermissao(0))
        Me.BindingNavigatorDeleteItem.Enabled = ((Me.BindingNavigatorDeleteItem.Enabled) AndAlso maPermissao(2))
        ' Save needs add permission for a new row or edit permission for a loaded one.
        Me.BindingNavigatorSaveItem.Enabled = ((Me.BindingNavigatorSaveItem.Enabled) AndAlso ((maPermissao(0) AndAlso mbAddNewItem) OrElse (maPermissao(1) AndAlso mbEditItem)))

        ' Leaving edit mode resets both mode flags, so the next AtivaBotoes(True) depends on the
        ' caller setting them again.
        If Not bval Then
            mbAddNewItem = bval
            mbEditItem = bval
        End If
    End Sub

    Private Sub CarregaListView1(ByRef dt As DataTable)
        With ListView1
            'define as propriedades do listview
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .MultiSelect = False
            .GridLines = True
            .Scrollable = True

            'adiciona as colunas
            .Columns.Add(My.Resources.ALL_TIT_CLIENTE, 345, HorizontalAlignment.Left)
            .Columns.Add(My.Resources.ALL_TIT_CODIGO, 90, HorizontalAlignment.Right)
            .Columns.Add(My.Resources.F08_COL_LISTVIEW_3, 95, HorizontalAlignment.Left)
            .Columns.Add(My.Resources.F08_COL_LISTVIEW_3, 95, HorizontalAlignment.Left)

            'adiciona os items à coleção
            IncluiItemsListView1(dt)

        End With
    End Sub

    Private Sub IncluiItemsListView1(ByRef dt As DataTable)
        ' A failing field is skipped, and the item is still added with the remaining subitems.
        On Error Resume Next

        With ListView1
            For Each dr As DataRow In dt.Rows
                Dim items As New ListViewItem(dr("Nome").ToString(), 0)
                items.SubItems.Add(dr("Codigo").ToString)
                items.SubItems.Add(dr("Celular").ToString)
                items.SubItems.Add(dr("Telefone").ToString)
                ' Name holds the code, so IndexOfKey in ExcluiItemListView finds an item by code;
                ' Tag holds the key that ListView1_Click passes to LerRegistro.
                items.Name = dr("Codigo").ToString
                items.Tag = dr(kCampoPrmKey)
                .Items.Add(items)
            Next
        End With
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' The Tag object is converted to LerRegistro's Integer parameter, and LerRegistro first
        ' offers to save any pending edits.
        LerRegistro(ListView1.SelectedItems(0).Tag)
    End Sub

    Private Sub ExcluiItemListView(ByVal Id As String)
        Dim iIndex As Integer

        With ListView1
            iIndex = .Items.IndexOfKey(Id)
            If iIndex > -1 Then .Items(iIndex).Remove()
        End With
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyValue = Keys.Enter Then
            If ListView1.SelectedItems.Count > 0 Then ListView1_Click(sender, New EventArgs)

        ElseIf e.KeyValue = Keys.Delete AndAlso ListView1.SelectedItems.Count > 0 Then
            ' The row is loaded first so that the current binding position is the item to be
            ' deleted.
            ListView1_Click(sender, New EventArgs)
            If maPermissao(2) Then BindingNavigatorDeleteItem_Click(sender, New EventArgs)

        End If
    End Sub

#End Region

#Region "PesquisaTextBox"

    Private Sub PesquisaTextBox_TextChanged(sender As Object, e As EventArgs) Handles PesquisaTextBox.TextChanged
        On Error Resume Next

        ' Only non-numeric, non-blank text triggers the live search; numeric text is found only
        ' when Enter is pressed.
        If Not IsNumeric(PesquisaTextBox.Text) And Not PesquisaTextBox.Text.Trim = "" Then
            Dim index As Integer

            With ListView1
                index = BuscaIndexItem(ListView1, PesquisaTextBox.Text)

                If index > -1 Then
                    With ListView1.Items.Item(index)
                        .Focused = True
                        .Selected = True
                        .EnsureVisible()
                    End With

                    ' Focus returns to the search box so typing can continue after an item is
                    ' selected.
                    PesquisaTextBox.Focus()
                End If
            End With
        End If

    End Sub

    Private Sub PesquisaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PesquisaTextBox.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If PesquisaTextBox.Text <> "" Then

                Dim index As Integer

                With ListView1
                    index = BuscaIndexItem(ListView1, PesquisaTextBox.Text)

                    If index > -1 Then
                        With ListView1.Items.Item(index)
                            ' Replaces the typed text with the found item's first column, which
                            ' raises TextChanged before the record is loaded.
                            PesquisaTextBox.Text = .SubItems(0).Text
                            .Focused = True
                            .Selected = True
                            .EnsureVisible()
                        End With
                        ListView1_Click(sender, New EventArgs)

                    Else
                        PesquisaTextBox.Text = ""
                        PesquisaTextBox.Focus()
                    End If
                End With
            End If
            e.KeyChar = ""
            ' Handled stops the Enter key from reaching the text box itself.
            e.Handled = True
        End If
    End Sub

    Private Sub PesquisaTextBox_TextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles PesquisaTextBox.KeyDown
        If e.KeyValue = Keys.Down Then
            ListView1.Focus()
        End If
    End Sub

#End Region

    Private Sub PosicionaListView()
        Dim index As Integer

        With ListView1
            index = BuscaIndexItem(ListView1, Me.Codigo.Text)
            If index > -1 Then
                With ListView1
                    .Items.Item(index).Selected = True
                    .Items.Item(index).EnsureVisible()
                End With
            End If
        End With
    End Sub

    Private Sub MaxListViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxListViewButton.Click
        ' The panel can always be shown, but it is hidden only when no add or edit is in progress.
        If Not Panel1.Visible OrElse (Not mbAddNewItem AndAlso Not mbEditItem) Then
            AjustaDimensoesQuadro(Panel1.Visible)
            Panel1.Visible = Not Panel1.Visible
        End If
    End Sub

    Private Sub AjustaDimensoesQuadro(ByVal bOpcao As Boolean)
        ' True means the panel is visible and about to be hidden, so the list grows; for a form
        ' 705 high the group box is 625 high and the list 568, against 356 and 299 when the panel
        ' is shown.
        If bOpcao Then
            GroupBox1.Top = 34
            GroupBox1.Height = Me.Height - 80
            ToolTip1.SetToolTip(MaxListViewButton, My.Resources.ALL_MINIMIZA_LISTA_ABAIXO)
            PesquisaTextBox.Focus()
        Else
            GroupBox1.Top = 301
            GroupBox1.Height = Me.Height - 349
            ToolTip1.SetToolTip(MaxListViewButton, My.Resources.ALL_MAXIMIZA_LISTA_ABAIXO)
        End If
        ListView1.Height = GroupBox1.Height - 57
    End Sub

#Region "Ordenação ListView"

    ''' <summary>
    ''' Keeps the sort column between header clicks and is passed to SortListView.Sort with the
    ''' clicked column index.
    ''' </summary>
    Private m_SortingColumn As ColumnHeader = Nothing
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        'ordena 
        SortListView.Sort(ListView1, m_SortingColumn, e.Column)
    End Sub

#End Region

#Region "Print"

    Private Sub Print1_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorPrint1.Click
        Dim frmReportView1 As New frmReportView

        frmReportView1.Width = 840
        frmReportView1.Height = 660
        frmReportView1.ArquivoRelatorio = "CadastroClientes.rdlc"
        frmReportView1.DataSource = "DB_ComandaDataSet1_Clientes"
        ' The report lists the same clients as ListView1, using the same key filter.
        frmReportView1.StringSql = String.Format("SELECT * FROM Clientes WHERE Id_Cliente > {0} ORDER BY Nome", 200000)
        frmReportView1.Text = My.Resources.F08_TIT_RELATORIO_CADASTRO
        frmReportView1.Show()
    End Sub

#End Region

#Region "CNPJ - CPF - Mascara e Validação"

    Private Sub PessoaJuridicaCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If PessoaJuridicaCheckBox.Checked Then
            Me.Label_CPF.Text = My.Resources.F08_CNPJ_ABREV
            Me.ToolTip1.SetToolTip(Me.CNPJ_CPF, My.Resources.F08_CNPJ_SIGNIF)
            Me.CNPJ_CPF.MaxLength = 18
            ' Switching to CNPJ clears any text shorter than 18 characters, so a complete
            ' 14-character CPF is cleared as well; switching to CPF below clears only text longer
            ' than 14.
            If Me.CNPJ_CPF.Text.Trim.Length < Me.CNPJ_CPF.MaxLength Then
                Me.CNPJ_CPF.Text = ""
                Me.CNPJ_CPF.Focus()
            End If
        Else
            Me.Label_CPF.Text = My.Resources.F08_CPF_ABREV
            Me.ToolTip1.SetToolTip(Me.CNPJ_CPF, My.Resources.F08_CPF_SIGNIF)
            Me.CNPJ_CPF.MaxLength = 14
            If Me.CNPJ_CPF.Text.Trim.Length > Me.CNPJ_CPF.MaxLength Then
                Me.CNPJ_CPF.Text = ""
                Me.CNPJ_CPF.Focus()
            End If
        End If
    End Sub

    Private Sub CNPJ_CPF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Me.PessoaJuridicaCheckBox.Checked Then
            SoNumero(e.KeyChar, 0, "./-")
            ' A digit is accepted only while the text is below MaxLength, and it is appended at
            ' the end before the whole text is reformatted.
            If IsNumeric(e.KeyChar) AndAlso Me.CNPJ_CPF.TextLength < Me.CNPJ_CPF.MaxLength Then
                Me.CNPJ_CPF.Text &= e.KeyChar
                FormataCNPJ_CPF.CNPJ(Me.CNPJ_CPF)
            End If
        Else
            SoNumero(e.KeyChar, 0, ".-")
            If IsNumeric(e.KeyChar) AndAlso Me.CNPJ_CPF.TextLength < Me.CNPJ_CPF.MaxLength Then
                Me.CNPJ_CPF.Text &= e.KeyChar
                FormataCNPJ_CPF.CPF(Me.CNPJ_CPF)
            End If
        End If

        ' Every key except backspace is marked handled, so the text box never inserts keystrokes
        ' itself; only the append above changes the text.
        If e.KeyChar <> Chr(8) Then e.Handled = True

    End Sub

    Private Function Valida_CNPJ_CPF(ByRef msg As String) As Boolean
        Dim ClsCNPJ As New Valida_CNPJ_CPF
        Valida_CNPJ_CPF = False

        ' The checkbox decides whether the text is checked as a CNPJ or a CPF, and both cases use
        ' masked input; msg is filled whether or not the value is valid, and DadosOK shows it only
        ' on failure.
        ClsCNPJ.PermiteBranco = True
        If Me.PessoaJuridicaCheckBox.Checked Then
            ClsCNPJ.ComMascara = True
            ClsCNPJ.CNPJ = Me.CNPJ_CPF.Text
            msg = My.Resources.F08_CNPJ_INVALIDO
            Valida_CNPJ_CPF = ClsCNPJ.CNPJValido

        Else
            ClsCNPJ.ComMascara = True
            ClsCNPJ.CPF = Me.CNPJ_CPF.Text

            msg = My.Resources.F08_CPF_INVALIDO
            Valida_CNPJ_CPF = ClsCNPJ.CPFValido
        End If

    End Function

#End Region

End Class
