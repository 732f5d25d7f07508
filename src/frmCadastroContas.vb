''' <summary>
''' Maintains the Contas table through a form that lists accounts in a ListView and edits one
''' account at a time in data-bound controls. Load reads the default service fee and the
''' deactivation limit from Parametros, then the user's permissions, and fills the list. Clicking a
''' list item calls LerRegistro, which replaces m_DataSet's contents with that single row, and
''' BindingSource1 feeds this row to the text boxes. Saving goes through SalvaDataSet, which writes
''' with SalvaDados, rebuilds the list and restores its position. The shared connection oCnOleDB is
''' opened and closed around each database step, and the flags mbAddNewItem and mbEditItem decide
''' which toolbar buttons and permissions apply until AtivaBotoes(False) clears them.
''' </summary>
Public Class frmCadastroContas

#Region "CONSTANTES"
    Const kNomeTabela As String = "Contas"
    Const kCampoPrmKey As String = "Id_Conta"
    ''' <summary>
    ''' Alias under which LerRegistro reads a second copy of Id_Conta; it is handed to SalvaDados
    ''' through oPrmKeyAux.
    ''' </summary>
    Const kCampoAux As String = "pkAux"

    Const kMensAltExcReg1 As String = "Houve alteração ou exclusão de registro. Deseja salvar a alteração e/ou exclusão?"
    Const kMensAltExcReg2 As String = "Salva alteração/exclusão"
#End Region

#Region "VARIÁVEIS"
    ''' <summary>
    ''' Key column lists passed to DefinePrimaryKey and SalvaDados.SalvaDataSet.
    ''' </summary>
    Private oPrmKeyAux() As Object = {kCampoAux}
    Private oPrimaryKey() As Object = {kCampoPrmKey}

    Private oCnOleDB As OleDb.OleDbConnection
    Private m_DataSet As New DataSet

    ''' <summary>
    ''' Fallback fee, replaced at load by Parametros.TaxaServico when that row is read;
    ''' AtribuiValorPadrao copies it into each new account.
    ''' </summary>
    Private m_TaxaPadrao As Single = 10.0

    Private mbAddNewItem As Boolean = False
    Private mbEditItem As Boolean = False
    Private mbReadOnlyPK As Boolean = False

    ''' <summary>
    ''' Accounts with an Id above this value are deactivated in bulk by DesativarContas; 50 stays in
    ''' force if Parametros cannot be read.
    ''' </summary>
    Private miLimiteDesativarCtas As Integer = 50

    Private maDimensaoForm() As Integer = {50, 50, 510, 689}
    ''' <summary>
    ''' Filled in place by LerPermissoes: index 1 is tested by AlterarNaoPermitido, indices 0 to 2
    ''' by AtivaBotoes, and index 3 enables both print buttons.
    ''' </summary>
    Private maPermissao(3) As Boolean      'inserção, edição, exclusão, impressão

#End Region

#Region "FORMULÁRIO"
    Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Icon = My.Resources.Contas_ico

        ' Restores the stored window settings through the same array that FormClosed saves.
        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

        ' The form is never left maximised after the stored settings are applied.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        Try

            ' Throwing with an empty message jumps to the catch, which shows nothing in that case,
            ' so a failed connection leaves the form empty without a second message.
            If Not AbreConexaoBancoDados(oCnOleDB, True, Nothing) Then
                Throw New Exception(String.Empty)
            Else

                Dim sSQL As String
                Dim drTaxaPadrao As OleDb.OleDbDataReader

                ' Errors reading Parametros are swallowed, and the field defaults (10 and 50)
                ' remain; the same happens when there is no row with Id 1.
                Try

                    'Tabela: PARAMETROS - atualiza informações
                    sSQL = "SELECT TaxaServico, LimiteDesativarCtas FROM Parametros WHERE Id = 1"
                    drTaxaPadrao = GetDataReader(oCnOleDB, sSQL)
                    If drTaxaPadrao.Read Then
                        m_TaxaPadrao = drTaxaPadrao.Item("TaxaServico")
                        miLimiteDesativarCtas = drTaxaPadrao.Item("LimiteDesativarCtas")
                    End If
                    drTaxaPadrao.Close()

                Catch ex As Exception
                    'nada a fazer
                End Try

                ' LerPermissoes needs the connection that AbreConexaoBancoDados left open; it is
                ' closed next because LerDados opens it itself.
                LerPermissoes()

                oCnOleDB.Close()

                LerDados()
                ' Loading Id -1 creates Tables(0) with the full record schema before the binding
                ' below; when no account has that Id, no row is loaded and the edit flags stay
                ' unset.
                LerRegistro(-1)

                ' Must follow LerRegistro, since m_DataSet starts with no tables and Tables(0)
                ' would not exist yet.
                BindingSource1.DataSource = m_DataSet.Tables(0)

                BindingNavigator1.BindingSource = BindingSource1

                AssociarDataBinding()
            End If

        Catch ex As Exception
            If ex.Message <> String.Empty Then
                MessageBox.Show(ex.Message, "frmCadastroContas.Load")
            End If
        Finally

        End Try

        ' Visibility depends only on the user level (below 2); whether the button is enabled is
        ' decided separately by AtivaBotoes.
        BindingNavigatorDeleteItem.Visible = m_Inicial.gidNivel < 2
    End Sub

    Private Sub Formulario_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        Codigo.ReadOnly = mbReadOnlyPK

        ' Shown runs after Load, so the form starts in browse mode: panel disabled, Add and Search
        ' available subject to permissions, edit flags cleared.
        AtivaBotoes(False)

        PesquisaTextBox.Focus()
    End Sub

    Private Sub Formulario_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        Dim iResposta As Integer

        e.Cancel = False

        ' Commits a value still being typed into the row so that HasChanges sees it.
        BindingSource1.EndEdit()

        If m_DataSet.HasChanges() Then

            ' Without edit permission a modified row is dropped: the form closes without asking.
            If AlterarNaoPermitido() Then
                Return
            End If

            iResposta = MessageBox.Show(kMensAltExcReg1, kMensAltExcReg2, _
                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button1)

            ' MessageBox returns a DialogResult; its Yes and No share their numeric values with
            ' MsgBoxResult, so the cases match. Cancel lands in Case Else and keeps the form open.
            Select Case iResposta
                Case MsgBoxResult.Yes
                    ' Reuses the Save button handler so DadosOk and the open-account check run; if
                    ' either rejects the data, nothing is written and closing still proceeds.
                    BindingNavigatorSaveItem_Click(BindingNavigatorSaveItem, New System.EventArgs)
                Case MsgBoxResult.No
                Case Else
                    e.Cancel = True
            End Select
        End If

    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next

        ' Stores the window settings read at load time.
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)

        ' Every method here opens and closes this connection itself, so it can be disposed once
        ' the form is closed.
        oCnOleDB.Dispose()

        Me.Dispose()
    End Sub

    Private Sub LerPermissoes()

        ' Fills maPermissao in place from the user's level and role; the connection must already
        ' be open.
        LerPermissaoCadastro(oCnOleDB, m_Inicial.gidNivel, m_Inicial.gidPapel, 1110, maPermissao)

        BindingNavigatorPrint1.Enabled = maPermissao(3)
        BindingNavigatorPrint2.Enabled = maPermissao(3)

    End Sub

    ''' <summary>
    ''' Returns True only when some row is Modified and edit permission is missing; added or deleted
    ''' rows alone never make it True.
    ''' </summary>
    Private Function AlterarNaoPermitido() As Boolean
        On Error Resume Next

        AlterarNaoPermitido = False

        If m_DataSet.HasChanges(DataRowState.Modified) Then

            If Not maPermissao(1) Then
                '       Alteração não permitida
                AlterarNaoPermitido = True
            End If
        End If

    End Function

    ''' <summary>
    ''' Called once from Load; formatting is enabled so the fee and key columns convert between text
    ''' and numbers. An exception is shown instead of aborting the load.
    ''' </summary>
    Private Sub AssociarDataBinding()
        Try
            Codigo.DataBindings.Add(New Binding("Text", BindingSource1, kCampoPrmKey, True))
            Nome.DataBindings.Add(New Binding("Text", BindingSource1, "Nome", True))
            TaxaServiço.DataBindings.Add(New Binding("Text", BindingSource1, "TaxaServico", True))
            Desativada_CheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, "Desativada", True))
            Ocupante.DataBindings.Add(New Binding("Text", BindingSource1, "Ocupante", True))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "LEITURA / GRAVAÇÃO"
    ''' <summary>
    ''' Reads every account not marked Ocultar with an Id below 100000, only to rebuild the list;
    ''' m_DataSet and the record being edited are not touched.
    ''' </summary>
    Private Sub LerDados()

        Try
            oCnOleDB.Open()

            Dim sSQL As String = String.Format("SELECT Id_Conta, Nome, Desativada, Aberta, Ocupante FROM Contas WHERE Ocultar = False AND Id_Conta < {0} ORDER BY Id_Conta", 100000)
            Dim dtContas As DataTable = GetDataTable(oCnOleDB, sSQL)

            CarregaListView1(dtContas)
            '       dispose
            dtContas.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroContas.LerDados")
        Finally
            oCnOleDB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads one account into m_DataSet, replacing whatever was there, after giving the user the
    ''' chance to save pending changes.
    ''' </summary>
    Private Sub LerRegistro(ByVal Id_Conta As Integer)

        ' Returns without loading the requested record only when the user chose to save pending
        ' changes and the save failed. In every other case the load goes ahead.
        If SalvaAlteração() AndAlso m_DataSet.HasChanges Then Return

        Try
            ' Clear empties the rows but keeps the table, its schema and the bindings to
            ' Tables(0); errors here are ignored.
            m_DataSet.Clear()
        Catch ex As Exception
        End Try

        Dim sSQL As String
        Dim iIndex As Integer

        Try

            ' Unlike LerDados, this query brings TaxaServico, Status and the pkAux copy of the
            ' key; ContaEstaAberta reads Aberta and Status from this row.
            sSQL = "SELECT Id_Conta, Id_Conta AS pkAux, Nome, TaxaServico, Desativada, Aberta, Status, Ocupante " & _
                   "FROM Contas " & _
                   "WHERE Id_Conta = @Id_Conta"

            oCnOleDB.Open()

            GetDataSet(m_DataSet, oCnOleDB, sSQL, "@Id_Conta", Id_Conta)

            ' Id_Conta becomes the table's primary key.
            DefinePrimaryKey(m_DataSet.Tables(0), oPrimaryKey)
            ' Mono cannot show an empty (DBNull) flag in Desativada_CheckBox when the new row becomes current,
            ' and the boxes after it would keep the last account's text.
            m_DataSet.Tables(0).Columns("Desativada").DefaultValue = False

            ' With no row returned, as for the Id -1 load at startup, the flags and buttons are
            ' left unchanged.
            If m_DataSet.Tables(0).Rows.Count > 0 Then

                mbEditItem = True
                AtivaBotoes(True)

                ' Find returns the row's index in the bound list; with the single row loaded this
                ' is 0.
                iIndex = BindingSource1.Find(kCampoPrmKey, Id_Conta)
                BindingSource1.Position = iIndex

                ' Marks the row as unchanged, so HasChanges later reports only what the user
                ' edits.
                m_DataSet.AcceptChanges()
            End If

            ' MaxListViewButton toggles the panel, so it is clicked only when the edit panel is
            ' hidden.
            If Not Panel1.Visible Then
                MaxListViewButton.PerformClick()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroContas.LerRegistro")
        Finally
            oCnOleDB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the user answered Yes and SalvaDataSet ran; Return Nothing yields
    ''' False, as does the case with no pending changes.
    ''' </summary>
    Private Function SalvaAlteração() As Boolean
        On Error Resume Next

        Dim iResposta As Integer

        BindingSource1.EndEdit()

        If m_DataSet.HasChanges Then

            ' The function then returns False, so LerRegistro goes on and its Clear drops the
            ' modified row.
            If AlterarNaoPermitido() Then
                BindingSource1.CancelEdit()
                Return Nothing
            End If

            iResposta = MessageBox.Show(kMensAltExcReg1, kMensAltExcReg2, _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)


            Select Case iResposta
                Case MsgBoxResult.Yes

                    ' Runs control validation so the last typed value reaches the row before
                    ' writing.
                    Me.Validate()

                    SalvaDataSet()
                    Return True
                Case MsgBoxResult.No

                    ' Answering No lets LerRegistro continue, and its Clear discards the pending
                    ' changes.
                    BindingSource1.CancelEdit()
                Case Else
                    Return Nothing
            End Select
        End If

    End Function

    ''' <summary>
    ''' Writes the whole m_DataSet through SalvaDados, then rebuilds the list and returns to the
    ''' saved position; it does nothing when there are no changes.
    ''' </summary>
    Private Sub SalvaDataSet()

        If m_DataSet.HasChanges Then

            '       não permite desativar contas abertas
            If Desativada_CheckBox.Checked AndAlso ContaEstaAberta() Then

                MessageBox.Show(My.Resources.F09_MSG_CONTA_ABERTA, My.Resources.F09_TIT_CONTA_ABERTA, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' The list position is taken before LerDados rebuilds the ListView, and it depends on
            ' the add and edit flags, which are cleared only afterwards by AtivaBotoes(False).
            Dim iPosAux As Integer = PosicaoListView.GuardaPosicaoListView(ListView1, mbAddNewItem, mbEditItem, Codigo.Text)

            Try
                oCnOleDB.Open()

                ' A write error is shown, but the list is still reloaded and the buttons reset
                ' after the Finally.
                SalvaDados.SalvaDataSet(oCnOleDB, m_DataSet, kNomeTabela, Nothing, oPrimaryKey, oPrmKeyAux)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmCadastroContas.SalvaDataSet: Contas")
            Finally
                oCnOleDB.Close()

            End Try

            LerDados()
            PosicaoListView.RetornaPosicaoListView(ListView1, iPosAux, mbAddNewItem)

            AtivaBotoes(False)
        End If

    End Sub

    ''' <summary>
    ''' Looks only at row 0: True when Aberta is set or Status is above zero. For example, Aberta
    ''' False with Status 0 gives False, and Aberta False with Status 3 gives True. The 0 and 1
    ''' assigned become False and True.
    ''' </summary>
    Private Function ContaEstaAberta() As Boolean
        On Error Resume Next

        If Not CType(m_DataSet.Tables(0).Rows(0).Item("Aberta"), Boolean) AndAlso _
                                     CType(m_DataSet.Tables(0).Rows(0).Item("Status"), Integer) <= 0 Then
            ContaEstaAberta = 0
        Else
            ContaEstaAberta = 1
        End If

    End Function

    Private Sub Codigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codigo.KeyPress

        '       se não for numero, e não for backspace, ignora a tecla digitada

        With e
            Oper_Diversas.SoNumero(.KeyChar, 0, "")
        End With

    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TaxaServiço.KeyPress

        '       somente valor: dígitos, backspace e vírgula

        With e
            Oper_Diversas.SoNumero(.KeyChar, 1, "")
        End With

    End Sub

    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Codigo.KeyDown, Nome.KeyDown, TaxaServiço.KeyDown

        'impossibilita o uso da tecla ENTER direto do textbox
        If e.KeyValue = Keys.Enter Then
            ' Enter is turned into Tab, moving focus to the next control instead of triggering a
            ' default button.
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub frmFormulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        BindingNavigatorHelp.PerformClick()
    End Sub

    ''' <summary>
    ''' A deactivated account is shown in brown bold and an active one in black regular; a new Font
    ''' is built on each change.
    ''' </summary>
    Private Sub AlteraCor_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Desativada_CheckBox.CheckedChanged
        Dim DesativadaCor As Color = Color.Black
        Dim NovaFont As Font

        If CType(sender, CheckBox).Checked Then
            '       usuário
            DesativadaCor = Color.Brown
            '       nova fonte
            NovaFont = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
        Else
            '       usuário
            DesativadaCor = Color.Black
            '       nova fonte
            NovaFont = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
        End If

        CType(sender, CheckBox).ForeColor = DesativadaCor
        CType(sender, CheckBox).Font = NovaFont
    End Sub

#Region "BOTÕES"
    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click

        ' The edit panel is made visible before the new row is added.
        If Not Panel1.Visible Then
            MaxListViewButton.PerformClick()
        End If

        Try
            Codigo.Focus()
            ' AddNew appends a row to Tables(0) and makes it current; mbAddNewItem is set before
            ' AtivaBotoes so that the insert permission governs Save.
            BindingSource1.AddNew()

            mbAddNewItem = True
            AtivaBotoes(True)

            ' Defaults are typed into the bound controls and reach the new row when the bindings
            ' push their values on validation or EndEdit.
            AtribuiValorPadrao()

            Codigo.ReadOnly = False

            Nome.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the new row's controls: Codigo gets the lowest free Id, and Nome is the resource text
    ''' plus that number in two digits. For example, Id 7 gives the text followed by " 07", and Id
    ''' 123 gives the text followed by " 123".
    ''' </summary>
    Private Sub AtribuiValorPadrao()
        On Error Resume Next

        Codigo.Text = ProximoConta()
        Nome.Text = My.Resources.F09_MSG_MESA & Space(1) & CType(Codigo.Text, Integer).ToString("00")
        TaxaServiço.Text = m_TaxaPadrao.ToString

        ' Setting True then False always raises CheckedChanged, resetting the colour and font, and
        ' leaves the flag False.
        Desativada_CheckBox.Checked = True
        Desativada_CheckBox.Checked = False

    End Sub

    ''' <summary>
    ''' Rejects a blank code or name before anything is committed to the row.
    ''' </summary>
    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click

        If Not DadosOk() Then Return

        Try
            Me.Validate()

            Oper_Diversas.GravaVinculos(BindingSource1)
            BindingSource1.EndEdit()

            ' Repeats SalvaDataSet's open-account test before calling it, because afterwards the
            ' result cannot be told apart; on refusal the row is kept so the user can correct it.
            Dim bRecusado As Boolean = m_DataSet.HasChanges AndAlso Desativada_CheckBox.Checked AndAlso ContaEstaAberta()

            SalvaDataSet()

            If bRecusado Then Return

            ' After a save the record is cleared from the panel; SalvaDataSet has already reset
            ' the buttons.
            m_DataSet.Clear()

            Codigo.ReadOnly = mbReadOnlyPK
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub

    Private Sub CancelaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorCancela.Click

        Try
            ' Discards a pending edit, including a row added by AddNew that has not been
            ' committed.
            BindingSource1.CancelEdit()
            ' A deleted row's list item was already removed by ExcluiItemListView, so the list is
            ' rebuilt to show it again.
            If m_DataSet.HasChanges(DataRowState.Deleted) Then
                BindingNavigatorRefresca.PerformClick()
            End If

            m_DataSet.Clear()

            AtivaBotoes(False)
            PesquisaTextBox.Focus()
        Catch ex As Exception
        Finally
            Codigo.ReadOnly = mbReadOnlyPK
        End Try
    End Sub

    ''' <summary>
    ''' Checks only that code and name are not blank; digits in the code come from the key filter on
    ''' Codigo.
    ''' </summary>
    Private Function DadosOk() As Boolean

        DadosOk = False

        'código em branco
        If Codigo.Text.Trim.Length = 0 Then
            MessageBox.Show(My.Resources.F09_MSG_CODIGO_EM_BRANCO, My.Resources.ALL_TIT_CODIGO_DA_CONTA, MessageBoxButtons.OK, MessageBoxIcon.Information)
            'nome em branco
        ElseIf Nome.Text.Trim.Length = 0 Then
            MessageBox.Show(My.Resources.F09_MSG_NOME_EM_BRANCO, My.Resources.F09_TIT_NOME_EM_BRANCO, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            DadosOk = True
        End If
    End Function

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        On Error Resume Next

        ' Deletion needs a loaded record; open accounts are refused.
        If BindingSource1.Count > 0 Then

            '       não permite excluir contas abertas
            If ContaEstaAberta() Then
                MessageBox.Show(My.Resources.F09_MSG_CONTA_EM_OPERACAO, My.Resources.F09_TIT_CONTA_ABERTA, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' Position indexes Rows directly; with the single row loaded, it is 0. The account
            ' name is what the confirmation shows.
            Dim cCodigo As String = m_DataSet.Tables(0).Rows(BindingSource1.Position).Item("Nome").ToString

            If MensagemExclusao(cCodigo) = Windows.Forms.DialogResult.Yes Then

                ' Removes the list item by its key, the Id text stored in ListViewItem.Name.
                ExcluiItemListView(m_DataSet.Tables(0).Rows(BindingSource1.Position).Item(kCampoPrmKey).ToString)

                ' RemoveCurrent marks the row Deleted, and SalvaDataSet writes the deletion at
                ' once.
                BindingSource1.RemoveCurrent()
                SalvaDataSet()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list; ascending sort orders the items by their text, which is the account name.
    ''' </summary>
    Private Sub RefrescaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorRefresca.Click
        LerDados()

        ListView1.AutoArrange = True
        ListView1.Sorting = Windows.Forms.SortOrder.Ascending
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
        On Error Resume Next

        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Cadastro_de_Contas)
    End Sub

    Private Sub SairToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets Desativada on every account with an Id above the limit that is neither open nor
    ''' printed. For example, with a limit of 50, accounts 51 and up are affected. The list is
    ''' refreshed, but m_DataSet is not reloaded.
    ''' </summary>
    Private Sub DesativarContas_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDesativarContas.Click

        Try
            If MessageBox.Show(My.Resources.F09_MSG_CONF_DESATIVACAO & Space(1) & miLimiteDesativarCtas.ToString, My.Resources.F09_TIT_CONF_DESATIVACAO, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                oCnOleDB.Open()

                'todas as contas com número maior que miLimiteDesativarCtas
                Dim sSQL As String = String.Format("UPDATE Contas " & _
                                                    "SET Desativada = True " & _
                                                    "WHERE Aberta = False " & _
                                                    " AND Impressa = False" & _
                                                    " AND Id_Conta > {0}", miLimiteDesativarCtas)
                ExecutaSQL(oCnOleDB, sSQL)

                oCnOleDB.Close()

                '       redesenha o listview1
                BindingNavigatorRefresca.PerformClick()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroContas.DesativarContas")
        Finally
            ' Closes the connection if an error came between Open and Close.
            If oCnOleDB.State <> ConnectionState.Closed Then
                oCnOleDB.Close()
            End If
        End Try

    End Sub

    Private Sub BindingNavigatorBusca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorBusca.Click
        ' InputBox returns an empty string on Cancel, so both Cancel and blank input skip the
        ' search.
        Dim Cliente As String = InputBox("Informe o nome do cliente", "Busca", "")
        If Cliente.Trim <> String.Empty Then
            LerRegistroCliente(Cliente)
        End If
    End Sub

    ''' <summary>
    ''' Finds the first account whose Ocupante equals the name exactly; GetFirstColumn returns -1
    ''' when nothing matches, and only an Id above zero is loaded.
    ''' </summary>
    Private Sub LerRegistroCliente(ByVal nome As String)
        Dim sSQL As String = "SELECT Id_Conta, Ocupante FROM Contas WHERE Ocupante = @Ocupante"
        Dim Id_Conta As Integer

        oCnOleDB.Open()
        Id_Conta = GetFirstColumn(oCnOleDB, sSQL, -1, {"Ocupante", nome})
        oCnOleDB.Close()

        If Id_Conta > 0 Then
            LerRegistro(Id_Conta)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' bval True is edit mode. Each button is first set by mode and then masked by its permission.
    ''' For example, with edit rights but no insert rights and a loaded record, Save and Cancel are
    ''' enabled and Add is not.
    ''' </summary>
    Private Sub AtivaBotoes(ByVal bval As Boolean)

        Panel1.Enabled = bval

        BindingNavigatorAddNewItem.Enabled = Not bval
        BindingNavigatorDeleteItem.Enabled = mbEditItem AndAlso bval
        BindingNavigatorSaveItem.Enabled = bval
        BindingNavigatorCancela.Enabled = bval
        BindingNavigatorBusca.Enabled = Not bval

        BindingNavigatorAddNewItem.Enabled = BindingNavigatorAddNewItem.Enabled AndAlso maPermissao(0)
        BindingNavigatorDeleteItem.Enabled = BindingNavigatorDeleteItem.Enabled AndAlso maPermissao(2)
        ' Save needs add permission for a new row or edit permission for a loaded one; the
        ' delete button writes its deletion itself.
        BindingNavigatorSaveItem.Enabled = BindingNavigatorSaveItem.Enabled AndAlso ((maPermissao(0) AndAlso mbAddNewItem) OrElse (maPermissao(1) AndAlso mbEditItem))

        ' Flags are cleared only when leaving edit mode, so callers set them before calling
        ' AtivaBotoes(True).
        If Not bval Then
            mbAddNewItem = bval
            mbEditItem = bval
        End If

    End Sub

    ''' <summary>
    ''' Returns the lowest positive Id not yet used, counting every account, hidden ones included.
    ''' For example, Ids 1, 2, 4: at 4 Contador is 3, 4 &gt; 3 steps it back to 2, and 3 is
    ''' returned. Ids 1, 2, 3 give 4, and an empty table gives 1.
    ''' </summary>
    Private Function ProximoConta() As String
        Dim Contador As Integer = 0
        Dim Conta As Integer

        Try
            oCnOleDB.Open()

            Dim sSQL As String = "SELECT Id_Conta FROM Contas ORDER BY Id_Conta"
            Dim drContas As OleDb.OleDbDataReader = GetDataReader(oCnOleDB, sSQL)

            Do While drContas.Read
                Conta = CType(drContas.Item(0), Integer)

                Contador += 1
                If Conta > Contador Then
                    Contador -= 1
                    Exit Do
                End If
            Loop

            drContas.Close()
        Catch ex As Exception
            'nada a fazer
        Finally
            oCnOleDB.Close()
        End Try

        ' On a read error the count reached so far still yields a number.
        Return (Contador + 1).ToString

    End Function

#End Region

#Region "DIVERSOS"
    Private Sub MaxListViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxListViewButton.Click
        ' While adding or editing with the panel shown, the click is ignored so the edit panel
        ' cannot be hidden mid-edit.
        If Not Panel1.Visible OrElse (Not mbAddNewItem AndAlso Not mbEditItem) Then
            AjustaDimensoesQuadro(Panel1.Visible)

            '       muda o estado atual
            Panel1.Visible = Not Panel1.Visible
        End If
    End Sub

    ''' <summary>
    ''' bOpcao is the panel's current visibility. True (panel about to hide) moves the group box up
    ''' to 32 at form height minus 80; otherwise it starts at 140 with form height minus 210. For a
    ''' 689-high form this gives 609 or 479, and the ListView gets 546 or 416.
    ''' </summary>
    Private Sub AjustaDimensoesQuadro(ByVal bOpcao As Boolean)
        If bOpcao = True Then
            '       inverso
            GroupBox1.Location = New Point(10, 32)
            GroupBox1.Height = Me.Height - 80
            '       tooltip
            ToolTip1.SetToolTip(MaxListViewButton, My.Resources.ALL_MINIMIZA_LISTA_ABAIXO)
            PesquisaTextBox.Focus()
            Panel1.SendToBack()
        Else
            GroupBox1.Location = New Point(10, 140)
            GroupBox1.Height = Me.Height - 210
            '       tooltip
            ToolTip1.SetToolTip(MaxListViewButton, My.Resources.ALL_MAXIMIZA_LISTA_ABAIXO)
            Panel1.BringToFront()
        End If
        ListView1.Height = GroupBox1.Height - 63
    End Sub
#End Region

#Region "LISTVIEW1"
    Private Sub CarregaListView1(ByRef dt As DataTable)
        On Error Resume Next

        With ListView1
            ' Clear drops both items and columns before the list is rebuilt.
            .Clear()
            .SmallImageList = ImageList1
            '       type of view (icon)
            .View = View.SmallIcon

            'inclui os campos no listview
            IncluiItemsListView1(dt)
        End With

    End Sub

    Private Sub IncluiItemsListView1(ByVal dt As DataTable)
        On Error Resume Next

        With ListView1

            Dim lvItem As ListViewItem
            Dim dr As DataRow

            For Each dr In dt.Rows

                ' Item text is the account name; Name holds the Id text for IndexOfKey lookups,
                ' and Tag holds the Id value read by ListView1_Click.
                lvItem = New ListViewItem(dr("Nome").ToString, 0)
                lvItem.Name = dr(kCampoPrmKey).ToString
                lvItem.Tag = dr(kCampoPrmKey)
                lvItem.ImageIndex = IndexImage(CType(dr("Aberta"), Boolean), CType(dr("Desativada"), Boolean))

                .Items.Add(lvItem)

            Next
        End With
    End Sub

    ''' <summary>
    ''' Image 1 marks deactivated, 2 open, and 0 the rest; deactivation wins, so an account that is
    ''' both open and deactivated gets 1.
    ''' </summary>
    Private Function IndexImage(ByVal aberta As Boolean, ByVal desativada As Boolean) As Integer

        IndexImage = 0

        If desativada Then
            IndexImage = 1
        ElseIf aberta Then
            IndexImage = 2
        End If

    End Function

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        If ListView1.SelectedItems.Count = 0 Then Return
        LerRegistro(CType(ListView1.SelectedItems(0).Tag, Integer))
    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyValue = Keys.Enter Then

            ListView1_Click(sender, New System.EventArgs)

        ElseIf e.KeyValue = Keys.Delete Then

            ' Loads the selected account first, so the delete handler acts on that account's row.
            ListView1_Click(sender, New System.EventArgs)
            If maPermissao(2) Then BindingNavigatorDeleteItem_Click(sender, New System.EventArgs)

        End If
    End Sub

    Private Sub ExcluiItemListView(ByVal Id As String)
        On Error Resume Next

        Dim iPos As Integer

        With ListView1

            iPos = .Items.IndexOfKey(Id)

            If iPos > -1 Then
                .Items.Item(iPos).Remove()
            End If

        End With
    End Sub

#End Region

#Region "PESQUISA"
    Private Sub PesquisaTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PesquisaTextBox.TextChanged
        On Error Resume Next

        Dim iPos As Integer

        ' Only selects and scrolls to the match while typing; the account is loaded on Enter or
        ' click.
        iPos = BuscaIndexItem(ListView1, PesquisaTextBox.Text)

        If iPos > -1 Then
            With ListView1.Items.Item(iPos)
                .Focused = True
                .Selected = True
                .EnsureVisible()
            End With
        End If
    End Sub

    Private Sub PesquisaTextBox_TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PesquisaTextBox.KeyDown
        '       abaixo
        If e.KeyValue = Keys.Down Then
            ListView1.Focus()
        End If
    End Sub

    Private Sub PesquisaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PesquisaTextBox.KeyPress
        On Error Resume Next

        ' Asc of the Enter character is 13, the value of Keys.Return.
        If Asc(e.KeyChar) = Keys.Return Then

            'testa se a string de pesquisa está em branco
            If PesquisaTextBox.Text <> "" Then

                Dim iPos As Integer

                iPos = BuscaIndexItem(ListView1, PesquisaTextBox.Text)

                If iPos > -1 Then

                    ' Replaces the typed prefix with the full name of the found item.
                    PesquisaTextBox.Text = ListView1.Items.Item(iPos).SubItems(0).Text

                    With ListView1.Items.Item(iPos)
                        .Focused = True
                        .Selected = True
                        .EnsureVisible()
                    End With

                    '       executa o click para carregar dados da conta selecionado
                    ListView1_Click(sender, New System.EventArgs)
                Else
                    PesquisaTextBox.Text = ""
                    PesquisaTextBox.Focus()
                End If
            End If

            ' Swallows the Enter character so it is not passed on as input.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

#End Region

    Private Sub Print40c_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorPrint1.Click
        ' The default answer is No, so pressing Enter does not print.
        If MessageBox.Show(My.Resources.ALL_MSG_CONF_RELAT_40COL, My.Resources.ALL_TIT_CONF_RELAT_40COL, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim objRelatorios As New Relatorios
            objRelatorios.CadastroContas()
            '       dispose
            objRelatorios = Nothing
        End If
    End Sub

    Private Sub PrintA4_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorPrint2.Click
        Dim AbrirRV As New AbrirReportViewer

        With AbrirRV
            '       dimensões do form
            .LarguraFormulario = 700
            .AlturaFormulario = 700

            '       arquivo de leiaute do relatório (rdlc)
            .ArquivoRelatorio = "CadastroContas.rdlc"
            '       fonte de dados
            .DataSource = "DB_ComandaDataSet1_Contas"
            '       string sql
            .StringSql = String.Format("SELECT * FROM {0} WHERE Id_Conta < {1} ORDER BY Id_Conta", kNomeTabela, 100000)
            '       titulo do form
            .TituloFormulario = My.Resources.F09_TIT_RELATORIO_CADASTRO
            .AbrirfrmReportViewer()
        End With
    End Sub

    ''' <summary>
    ''' Updates the fee for a range of accounts from "start,end,fee" input, asking again after
    ''' invalid input, until a valid update or Cancel.
    ''' </summary>
    Private Sub AlteraTaxaServico_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlteraTaxaServico_ToolStripButton.Click

        Dim Quadro As String = "Informe o código inicial, o código final ou zero para todas, e a taxa a ser salva, separados por virgula. " & _
                               "ex.: 1,20,0 (altera a taxa do código de 1 a 20 para valor zero)"
        Dim bSair As Boolean = False            'para execucação do loop

        Try
            Do
                Dim Dado As String = InputBox(Quadro, "Alterar Taxa de Serviço das Contas")

                'se usuário clicou em cancelar do inputbox
                If Dado.Equals(String.Empty) Then
                    bSair = True
                Else
                    ' The input is split on commas, so the fee cannot use a comma as decimal
                    ' separator; parts beyond the third are ignored.
                    Dim aDado As String() = Dado.Split(CType(",", Char))

                    'dado numerico, positivo, para taxa
                    If Not IsNumeric(aDado(0)) OrElse Not IsNumeric(aDado(1)) OrElse Not IsNumeric(aDado(2)) OrElse CType(aDado(2), Single) < 0 Then
                        MessageBox.Show("informe corretamente os dados, sómente valores numéricos, positivo, separados por virgula", "Valores Incorretos", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Continue Do
                    End If

                    Dim sSQL As String = String.Format("UPDATE Contas SET taxaservico = {0} ", aDado(2))

                    '       opções de alteração no banco de dados
                    If CType(aDado(0), Integer) = 0 AndAlso CType(aDado(1), Integer) = 0 Then
                        sSQL = sSQL & String.Format("WHERE id_conta < {0}", 99999)
                    ElseIf CType(aDado(0), Integer) = 0 Then
                        sSQL = sSQL & String.Format("WHERE id_conta <= {0} AND id_conta < {1}", aDado(1), 99999)
                    ElseIf CType(aDado(1), Integer) = 0 Then
                        sSQL = sSQL & String.Format("WHERE id_conta >= {0} AND id_conta < {1}", aDado(0), 99999)
                    Else
                        sSQL = sSQL & String.Format("WHERE id_conta >= {0} AND id_conta <= {1} AND id_conta < {2}", aDado(0), aDado(1), 99999)
                    End If

                    oCnOleDB.Open()
                    ExecutaSQL(oCnOleDB, sSQL)
                    oCnOleDB.Close()

                    bSair = True

                    ' Reloads the current account so the panel shows the new fee; LerRegistro may
                    ' first ask about pending edits.
                    If (Me.Codigo.Text.Trim.Length > 0) AndAlso (IsNumeric(Me.Codigo.Text)) Then
                        LerRegistro(CInt(Me.Codigo.Text))
                    End If

                    MessageBox.Show("Alteração processada!", "Altera Taxa Serviço", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Loop Until bSair

        Catch ex As Exception
            MessageBox.Show(ex.Message, "AlteraTaxaServiço")
            ' Closes the connection when the failure happened while it was open.
            If oCnOleDB.State <> ConnectionState.Closed Then
                oCnOleDB.Close()
            End If
        End Try

    End Sub
End Class
