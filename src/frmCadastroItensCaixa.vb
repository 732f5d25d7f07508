' Maintains the ItensCaixa table: a list of every item on the left and, beside it, an editor for
' one record at a time. LerDados fills ListView1 from the whole table. LerRegistro loads only the
' clicked row into m_DataSet, which BindingSource1 and the bound controls edit. Saving goes
' through SalvaDataSet, which writes m_DataSet back and then rebuilds the list with LerDados. The
' flags mbAddNewItem and mbEditItem, set and reset through AtivaBotoes, decide whether the editor
' panel and field validation are active.
Imports System.Data.OleDb

Public Class frmCadastroItensCaixa
    Inherits System.Windows.Forms.Form

#Region "Area de Constantes e Declarações Internas"
    '-------------------------------------------------------------------------------
    Const KWIDTHFORM As Integer = 875
    ''' <summary>
    ''' Used when saving and by ProximoCodigo, while the SELECT statements below spell the table
    ''' name out themselves.
    ''' </summary>
    Const kNomeTabela As String = "ItensCaixa"
    '
    Const kCampoPrmKey As String = "Id"
    ''' <summary>
    ''' These column names feed both the SELECT lists and the control bindings, so a column renamed
    ''' here changes both at once.
    ''' </summary>
    Const kField_Nome As String = "Nome"
    Const kField_Ordem As String = "Ordem"
    Const kField_Desativado As String = "Desativado"
    Const kField_SomarNoCaixa As String = "SomarNoCaixa"
    Const kField_RetiradaParcial As String = "RetiradaParcial"
    Const kField_ContaCorrente As String = "ContaCorrente"
    Const kField_Desconto As String = "Desconto"
    Const kField_Retificador As String = "Retificador"
    Const kField_ValeTroco As String = "ValeTroco"
    Const kField_ExtraConta As String = "ExtraConta"
    '
    Dim oPrimaryKey() As Object = {kCampoPrmKey}

    ''' <summary>
    ''' Only ever set by the AbreConexaoBancoDados call in Formulario_Load; every reader and the
    ''' save open it and close it again around their own work.
    ''' </summary>
    Dim oCnOleDB As OleDbConnection
    '
    Dim m_DataSet As New DataSet()
    '
    Dim mbAddNewItem As Boolean = False
    ''' <summary>
    ''' mbAddNewItem is true while a new row is being typed; mbEditItem is true once LerRegistro
    ''' found an existing row. Both are cleared together by AtivaBotoes(False), and
    ''' TextBox_Validating does nothing while both are false.
    ''' </summary>
    Dim mbEditItem As Boolean = False
    '
    Dim maDimensaoForm() As Integer = {50, 50, 540, KWIDTHFORM}
    '
#End Region

    '
    Private Sub Formulario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The load order matters: the list is filled first, then LerRegistro(-1) gives m_DataSet a
        ' Tables(0) to bind to, and only then are BindingSource1 and the control bindings
        ' attached.
        Me.Icon = My.Resources.Caixa_ico
        '
        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)
        '
        'Verifica o estado do Form
        If Me.WindowState = FormWindowState.Maximized Then
            ' A maximized window is brought back to normal, because Formulario_Resize keeps the
            ' width at KWIDTHFORM and could not do that while maximized.
            Me.WindowState = FormWindowState.Normal
        End If
        '
        '
        If Conexao.AbreConexaoBancoDados(oCnOleDB, True, Nothing) Then
            ' If the connection cannot be set up, nothing is loaded and the controls stay unbound.
            Try
                ' The connection is closed right away, because LerDados and LerRegistro each open
                ' it themselves and would fail on a connection that is already open.
                oCnOleDB.Close()
                '
                LerDados()
                '
                LerRegistro(-1)
                '
                BindingSource1.DataSource = m_DataSet.Tables(0)
                '
                Me.BindingNavigator1.BindingSource = BindingSource1
                '
                AssociarDataBinding()
                '
                AtivaBotoes(False)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
            End Try
        End If
        ' The delete button is shown only for a gidNivel below 2, whatever the connection outcome;
        ' ListView1_KeyDown checks the same level for the Delete key.
        BindingNavigatorDeleteItem.Visible = (gidNivel < 2)
    End Sub
    '
    Private Sub Formulario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'Verifica o estado do Form
        If Not (Me.WindowState = FormWindowState.Minimized) Then
            'Redimensiona
            If gbLiberarWidthForm Then
                ' With gbLiberarWidthForm the width may only grow beyond KWIDTHFORM; without it,
                ' the width is locked to exactly KWIDTHFORM.
                If (Me.Width < KWIDTHFORM) Then Me.Width = KWIDTHFORM
            Else
                Me.Width = KWIDTHFORM
            End If
            '
            If Me.Height < 500 Then
                Me.Height = 500
            End If
            ' The list tracks the window height, e.g. a height of 600 gives the group box 368 and
            ' the list 342; heights below 500 are raised to 500 first, so the list is never
            ' shorter than 242.
            Me.GroupBox1.Height = Me.Height - 232
            Me.ListView1.Height = Me.GroupBox1.Height - 26
        End If
    End Sub
    '
    Private Sub Formulario_FormClosing(ByVal sender As Object, _
                        ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                        Handles Me.FormClosing
        ' EndEdit first pushes any pending control edit into the row, so HasChanges also sees
        ' edits the user has not yet committed.
        On Error Resume Next
        '
        e.Cancel = False
        '
        Me.BindingSource1.EndEdit()
        If Me.m_DataSet.HasChanges Then
            Dim iResp As Integer
            iResp = MessageBox.Show(My.Resources.ALL_MSG_DESEJA_SALVAR, _
                                    My.Resources.ALL_TIT_SALVA_ALTERACAO, _
                                    MessageBoxButtons.YesNoCancel, _
                                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            ' Yes saves through the same handler as the Save button, Cancel keeps the form open,
            ' and No lets it close and discards the changes.
            Select Case iResp
                Case Windows.Forms.DialogResult.Yes
                    BindingNavigatorSaveItem_Click(Me.BindingNavigatorSaveItem, New System.EventArgs())
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case Else

            End Select
        End If
    End Sub
    '
    Private Sub Formulario_FormClosed(ByVal sender As Object, _
                        ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                        Handles Me.FormClosed
        ' The window size is stored back through the same maDimensaoForm array that LerConfigForm
        ' was given on load.
        On Error Resume Next
        '
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)
        '
        oCnOleDB.Dispose()
        Me.Dispose()
    End Sub
    '
    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' The F1 help request runs the same code as the Help toolbar button.
        Me.BindingNavigatorHelp.PerformClick()
    End Sub

#Region "Area de Bind de Dados"
    '-------------------------------------------------------------------------------
    Private Sub AssociarDataBinding()
        'Mapa com o DataBinding
        Try
            ' Each control binds to a column of BindingSource1's current row, which is
            ' m_DataSet.Tables(0). The column names must match the ones selected in LerRegistro,
            ' or Add throws and the message box below reports it.
            Id_TextBox.DataBindings.Add(New Binding("Text", BindingSource1, kCampoPrmKey, True))
            Nome_TextBox.DataBindings.Add(New Binding("Text", BindingSource1, kField_Nome, True))
            Desativado_CheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, kField_Desativado, True))
            Ordem_TextBox.DataBindings.Add(New Binding("Text", BindingSource1, kField_Ordem, True))
            SomarNoCaixa_CheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, kField_SomarNoCaixa, True))
            RetiradaParcial_CheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, kField_RetiradaParcial, True))
            Retificador_CheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, kField_Retificador, True))
            ContaCorrente_CheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, kField_ContaCorrente, True))
            ValeTroco_CheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, kField_ValeTroco, True))
            ExtraConta_CheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, kField_ExtraConta, True))
            Desconto_CheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, kField_Desconto, True))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroItensCaixa.AssociarDataBinding")
        End Try
    End Sub
    '
#End Region
    '
#Region "Area de Leitura e Gravação de Dados"
    '-------------------------------------------------------------------------------
    Private Sub LerDados()
        ' Reads every row, ordered by Ordem, only to rebuild ListView1. The DataTable is disposed
        ' afterwards, so the list keeps its own copies of the values and the Id in each item's
        ' Tag.
        Dim dt As DataTable
        Dim strComando As String
        Try
            '
            oCnOleDB.Open()
            '
            strComando = String.Format("SELECT {0}, {1}, {2}, {3}, {4}, {5}, {6}, {7}, {8}, {9}, {10} FROM ItensCaixa ORDER BY {1}", _
                                       kCampoPrmKey, kField_Ordem, _
                                       kField_Nome, kField_Desativado, _
                                       kField_SomarNoCaixa, _
                                       kField_RetiradaParcial, _
                                       kField_Retificador, _
                                       kField_ValeTroco, _
                                       kField_ContaCorrente, _
                                       kField_ExtraConta, _
                                       kField_Desconto)
            '
            '# Carrega Dados nos Objetos Controler do Form
            dt = GetDataTable(oCnOleDB, strComando)
            '
            'Carrega ListView
            CarregaListView1(dt)
            '
            dt.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroItensCaixa.LerDados")
        Finally
            ' Closing in Finally keeps the connection closed even when the query fails, so the
            ' next Open call works.
            oCnOleDB.Close()
        End Try

    End Sub
    '
    Private Sub LerRegistro(ByVal iCodigo As Integer)
        ' Loads one record by its Id into m_DataSet, replacing whatever the dataset held, so the
        ' editor never has more than one row.
        Dim strComando As String
        ' After a successful save the record asked for is loaded; a failed one keeps its edits.
        If SalvouAlteração() AndAlso m_DataSet.HasChanges Then Exit Sub
        '
        '# Limpa o DataSet
        Try
            ' Unsaved edits have already been handled or discarded by SalvouAlteração at this
            ' point, so clearing the dataset loses nothing the user chose to keep.
            m_DataSet.Clear()
        Catch ex As Exception
        End Try
        '
        Try
            '
            oCnOleDB.Open()
            '
            strComando = String.Format("SELECT {0}, {1}, {2}, {3}, {4}, {5}, {6}, {7}, {8}, {9}, {10} FROM ItensCaixa WHERE {0} = @Id", _
                                       kCampoPrmKey, kField_Ordem, _
                                       kField_Nome, kField_Desativado, _
                                       kField_SomarNoCaixa, _
                                       kField_RetiradaParcial, _
                                       kField_Retificador, _
                                       kField_ValeTroco, _
                                       kField_ContaCorrente, _
                                       kField_ExtraConta, _
                                       kField_Desconto)
            '
            '# Carrega Dados nos Objetos Controler do Form
            GetDataSet(m_DataSet, oCnOleDB, strComando, "@Id", iCodigo)
            ' The primary key is set on the freshly filled table so that SalvaDataSet can match
            ' rows by Id when writing them back.
            DefinePrimaryKey(m_DataSet.Tables(0), oPrimaryKey)
            '
            If m_DataSet.Tables(0).Rows.Count > 0 Then
                ' Only a row that was actually found switches to edit mode. An Id with no match
                ' leaves the editor empty and the buttons as they were.
                mbEditItem = True
                AtivaBotoes(True)
                '
                m_DataSet.AcceptChanges()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroItensCaixa.LerRegistro")
        Finally
            oCnOleDB.Close()
        End Try
    End Sub
    '
    Private Function SalvouAlteração() As Boolean
        ' Returns True only when the user chose to save. A No answer, or no pending changes at
        ' all, returns False.
        On Error Resume Next
        Dim iResp As Integer
        '
        Me.BindingSource1.EndEdit()
        If m_DataSet.HasChanges Then
            iResp = MessageBox.Show(My.Resources.ALL_MSG_DESEJA_SALVAR, _
                                    My.Resources.ALL_TIT_SALVA_ALTERACAO, _
                                    MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Select Case iResp
                Case Windows.Forms.DialogResult.Yes
                    Me.Validate()
                    SalvaDataSet()
                    SalvouAlteração = True
                    Exit Function

                ' No falls through to CancelEdit below, which drops the pending control edit;
                ' LerRegistro then clears the dataset anyway.
                Case Windows.Forms.DialogResult.No

                Case Else
                    Exit Function

            End Select
            Me.BindingSource1.CancelEdit()
        End If
    End Function
    '
#End Region
    '
#Region "Rotinas para gravação de dados"
    '-------------------------------------------------------------------------------
    Private Sub SalvaDataSet()
        ' After the write, whether it worked or not, the list is reloaded from the database and
        ' the editor goes back to read-only with both flags cleared.
        If Me.m_DataSet.HasChanges Then
            Try
                oCnOleDB.Open()
                '
                SalvaDados.SalvaDataSet(oCnOleDB, m_DataSet, kNomeTabela, Nothing, oPrimaryKey, Nothing)
                '
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmCadastroItensCaixa.SalvaDataSet: ItensCaixa")
            Finally
                oCnOleDB.Close()
            End Try
            '
            LerDados()
            '
            AtivaBotoes(False)
            '
        End If
    End Sub
#End Region

#Region "Area de Validação de Dado digitado"
    '-------------------------------------------------------------------------------
    Private Sub Codigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Id_TextBox.KeyPress
        ' Both Id and Ordem are integer fields, so their key presses pass through SoNumero.
        SoNumero(e.KeyChar, 0, "")
    End Sub
    '
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Ordem_TextBox.KeyPress
        SoNumero(e.KeyChar, 0, "")
    End Sub
    '
    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Id_TextBox.KeyDown, Nome_TextBox.KeyDown
        ' Enter acts as Tab in the Id and Nome boxes only; Ordem is not included in this handler.
        If e.KeyValue = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Shared by the three bound text boxes and also called directly by Oper_Diversas.ValidaCampos
    ''' when saving; it only checks anything while a record is being added or edited.
    ''' </summary>
    Private Sub TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Id_TextBox.Validating, Nome_TextBox.Validating, Ordem_TextBox.Validating
        On Error Resume Next
        '
        e.Cancel = False
        '
        If Not (mbAddNewItem OrElse mbEditItem) Then Exit Sub
        '
        Dim TB As TextBox = DirectCast(sender, TextBox)
        '
        Select Case TB.Name
            ' Id must be filled and at most 20, e.g. 21 is rejected with a message while 20
            ' passes.
            Case "Id_TextBox"
                If TB.Text.Trim().Length = 0 Then
                    MessageBox.Show(My.Resources.F13_MSG_ID_NAO_PODE_SER_VAZIA, kCampoPrmKey, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                ElseIf CInt(TB.Text) > 20 Then
                    MessageBox.Show(My.Resources.F13_MSG_ID_NAO_PODE_SER_MAIOR_QUE_20, kCampoPrmKey, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                End If
            Case "Nome_TextBox"
                If TB.Text.Trim().Length = 0 Then
                    MessageBox.Show(My.Resources.F13_MSG_DESCR_NAO_PODE_SER_VAZIA, My.Resources.ALL_TIT_DESCRICAO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                End If
            Case "Ordem_TextBox"
                If TB.Text.Trim().Length = 0 Then
                    MessageBox.Show(My.Resources.F13_MSG_NUM_ORDEM_NAO_PODE_SER_BRANCO, My.Resources.F13_TIT_ORDEM, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                End If
        End Select
        ' A failed check reverts the pending edit of an existing record; a new row is kept for the
        ' user to correct.
        If e.Cancel AndAlso Not mbAddNewItem Then Me.BindingSource1.CancelEdit()
    End Sub

    ''' <summary>
    ''' SomarNoCaixa and ExtraConta are not allowed together. When both are ticked, ExtraConta is
    ''' cleared and focus stays on the box that was being left.
    ''' </summary>
    Private Sub CheckBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SomarNoCaixa_CheckBox.Validating, ExtraConta_CheckBox.Validating
        If Me.SomarNoCaixa_CheckBox.Checked AndAlso Me.ExtraConta_CheckBox.Checked Then
            MessageBox.Show(My.Resources.F13_MSG_CONF_EXTRA_CONTA_INCOMPATIVEL, My.Resources.F13_TIT_CONFIGURACAO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ExtraConta_CheckBox.Checked = False
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' A disabled item shows its Desativado caption in red, otherwise in black.
    ''' </summary>
    Private Sub AlteraCor_CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Desativado_CheckBox.CheckedChanged
        Dim lorigemCor As Color = Color.Black
        If DirectCast(sender, CheckBox).Checked Then lorigemCor = Color.Red
        DirectCast(sender, CheckBox).ForeColor = lorigemCor
    End Sub
#End Region
    '
#Region "Area das Rotinas de tratamento do ToolStrip"
    '-------------------------------------------------------------------------------
    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        '
        Try
            ' The dataset is emptied first, so the new row is the only one in the table and
            ' BindingSource1.Position points at it.
            If Me.BindingSource1.Count > 0 Then Me.m_DataSet.Clear()
        Catch ex As Exception
        End Try
        '
        Try
            Me.BindingSource1.AddNew()
            ' The flag is set before AtivaBotoes, so AtivaBotoes sees it and makes the Id box
            ' editable for the new row.
            mbAddNewItem = True
            '
            AtivaBotoes(True)
            AtribuiValorPadrao()
            '
            Me.Nome_TextBox.Focus()
            '
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AddNewItem")
        End Try

    End Sub
    '
    Private Sub AtribuiValorPadrao()
        ' Fills the new row's controls with defaults: the next Id from the database, an empty
        ' name, SomarNoCaixa ticked and most other flags cleared.
        On Error Resume Next
        Me.Id_TextBox.Text = ProximoCodigo(oCnOleDB, kNomeTabela, kCampoPrmKey)
        Me.Nome_TextBox.Text = String.Empty
        Me.Desativado_CheckBox.Checked = False
        Me.SomarNoCaixa_CheckBox.Checked = True
        Me.RetiradaParcial_CheckBox.Checked = False
        Me.Retificador_CheckBox.Checked = False
        Me.ContaCorrente_CheckBox.Checked = False
        Me.ContaCorrente_CheckBox.Checked = False
        Me.ValeTroco_CheckBox.Checked = False
        Me.ExtraConta_CheckBox.Checked = False
        'Pega o maior numero de Ordem e Soma 1
        Dim Ordem As Integer = 0
        Dim iOrdem As Integer
        ' Ordem defaults to the largest value in the list's second column plus one, e.g. orders 1,
        ' 3 and 2 give 4; an empty list gives 1.
        For Each linha As ListViewItem In Me.ListView1.Items
            iOrdem = CInt(linha.SubItems(1).Text)
            If iOrdem > Ordem Then Ordem = iOrdem
        Next
        Me.Ordem_TextBox.Text = (Ordem + 1).ToString
    End Sub
    '
    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click
        Try
            ' ValidaCampos runs TextBox_Validating for Id, Nome and Ordem, and the save stops if
            ' any of them fails. EndEdit then commits the controls into the row before
            ' SalvaDataSet writes it.
            If Not Oper_Diversas.ValidaCampos(AddressOf TextBox_Validating, Id_TextBox, Nome_TextBox, Ordem_TextBox) Then Exit Sub
            Me.Validate()
            Oper_Diversas.GravaVinculos(BindingSource1)
            Me.BindingSource1.EndEdit()
            '
            SalvaDataSet()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    '
    Private Sub Desativado_CheckBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Desativado_CheckBox.Validating
        ' The record with Id 1 can never be marked disabled. The box is unticked, but validation
        ' is not cancelled, so focus still moves on.
        ' Mono validates every control when the form closes, also with no record loaded.
        If Me.BindingSource1.Position < 0 Then Exit Sub
        ' Position indexes Tables(0).Rows directly, which works because the table holds only the
        ' one loaded or new row.
        If CToInt(Me.m_DataSet.Tables(0).Rows(Me.BindingSource1.Position).Item(kCampoPrmKey), 0) = 1 AndAlso Me.Desativado_CheckBox.Checked Then
            MessageBox.Show(My.Resources.F13_MSG_DESATIVAR_ITEM_DINHEIRO, My.Resources.F13_TIT_DESATIVAR_ITEM, MessageBoxButtons.OK)
            Me.Desativado_CheckBox.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Discards the edit and empties the dataset, so the editor is left blank and locked until
    ''' another record is picked or added.
    ''' </summary>
    Private Sub CancelaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorCancela.Click
        Try
            Me.BindingSource1.CancelEdit()
            Me.m_DataSet.Clear()
            AtivaBotoes(False)
        Catch ex As Exception
        End Try
    End Sub
    '
    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        On Error Resume Next
        ' Takes the name from the current row for the confirmation message. Once the user
        ' confirms, the row is removed from the dataset and SalvaDataSet writes the deletion and
        ' reloads the list.
        If Me.BindingSource1.Count > 0 Then
            Dim sNomeExcluido As String

            sNomeExcluido = Me.m_DataSet.Tables(0).Rows(Me.BindingSource1.Position).Item(kField_Nome).ToString
            If m_Inicial.MensagemExclusao(sNomeExcluido) = Windows.Forms.DialogResult.Yes Then
                ExcluiItemListView(Me.m_DataSet.Tables(0).Rows(Me.BindingSource1.Position).Item(kCampoPrmKey).ToString)
                Me.BindingSource1.RemoveCurrent()
                '
                SalvaDataSet()
            End If
        End If
    End Sub
    '
    Private Sub RefrescaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorRefresca.Click
        ' Rebuilds only the list; the record in the editor and any unsaved edits are kept as they
        ' are.
        LerDados()
    End Sub
    '
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
        On Error Resume Next
        ' Opens the help file at the keyword for this table.
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Tabela_Itens_de_Caixa)
    End Sub
    '
    Private Sub SairToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
        Me.Close()
    End Sub
    '
    Private Sub AtivaBotoes(ByVal bval As Boolean)
        ' True unlocks the editor panel plus Save and Cancel and locks Add. Delete is unlocked
        ' only when an existing record is loaded. False also clears both flags and moves focus
        ' back to the list.
        Me.Panel1.Enabled = bval
        '
        Me.BindingNavigatorSaveItem.Enabled = bval
        Me.BindingNavigatorCancela.Enabled = bval
        Me.BindingNavigatorDeleteItem.Enabled = (bval AndAlso Me.mbEditItem)
        Me.BindingNavigatorAddNewItem.Enabled = Not bval
        If Not bval Then
            Me.mbAddNewItem = bval
            Me.mbEditItem = bval
            '
            Me.ListView1.Focus()
        End If
        '
        Me.Id_TextBox.ReadOnly = Not Me.mbAddNewItem
    End Sub
    '
    Private Sub CarregaListView1(ByRef dt As DataTable)
        ' Clear removes the columns as well as the items, so the ten columns are rebuilt each
        ' time. Their order must match the subitems added in IncluiItemsListView1, and
        ' AtribuiValorPadrao reads Ordem from subitem 1.
        With Me.ListView1
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .MultiSelect = False
            .GridLines = True
            .Columns.Add(My.Resources.ALL_TIT_DESCRICAO, 200, HorizontalAlignment.Left)
            .Columns.Add(My.Resources.F13_TIT_ORDEM, 50, HorizontalAlignment.Right)
            .Columns.Add(My.Resources.ALL_TIT_DESATIVADO, 70, HorizontalAlignment.Center)
            .Columns.Add(My.Resources.F13_COL_LISTVIEW_SOMAR_CAIXA, 70, HorizontalAlignment.Center)
            .Columns.Add(My.Resources.F13_COL_LISTVIEW_RET_PARCIAL, 70, HorizontalAlignment.Center)
            .Columns.Add(My.Resources.F13_COL_LISTVIEW_C_CORRENTE, 70, HorizontalAlignment.Center)
            .Columns.Add(My.Resources.F13_COL_LISTVIEW_RETIFICADOR, 70, HorizontalAlignment.Center)
            .Columns.Add(My.Resources.ALL_TIT_VALE_TROCO, 70, HorizontalAlignment.Center)
            .Columns.Add(My.Resources.F13_COL_LISTVIEW_EXTRA_CONTA, 70, HorizontalAlignment.Center)
            .Columns.Add(My.Resources.F13_COL_LISTVIEW_DESCONTO, 70, HorizontalAlignment.Center)
            '
            'Insere os dados no ListView
            IncluiItemsListView1(dt)
        End With
    End Sub
    '
    Private Sub IncluiItemsListView1(ByVal dt As DataTable)
        ' Builds one item per row: the name as the item text, then the Ordem and one subitem for
        ' each flag column, with the row's Id kept in Tag.
        On Error Resume Next
        '
        Dim item1 As ListViewItem
        '
        Dim oFont As New Font("Wingdings", 12, FontStyle.Regular)
        Dim CorFrente As Color = Color.Black
        Dim CorFundo As Color = Color.FromArgb(255, 255, 224)
        '
        With Me.ListView1
            For Each Linha As DataRow In dt.Rows
                item1 = New ListViewItem(Linha.Item(kField_Nome).ToString, 0)
                ' Without this the subitems would take the item's style, and the per-subitem font
                ' and colours passed below would be ignored.
                item1.UseItemStyleForSubItems = False
                item1.SubItems.Add(Linha.Item(kField_Ordem).ToString)
                ' Each flag is shown as one of two characters chosen by its value and drawn in the
                ' Wingdings font on a light background.
                item1.SubItems.Add(IIf(CBool(Linha.Item(kField_Desativado)), Chr(254), Chr(168)).ToString, CorFrente, CorFundo, oFont)
                item1.SubItems.Add(IIf(CBool(Linha.Item(kField_SomarNoCaixa)), Chr(254), Chr(168)).ToString, CorFrente, CorFundo, oFont)
                item1.SubItems.Add(IIf(CBool(Linha.Item(kField_RetiradaParcial)), Chr(254), Chr(168)).ToString, CorFrente, CorFundo, oFont)
                item1.SubItems.Add(IIf(CBool(Linha.Item(kField_ContaCorrente)), Chr(254), Chr(168)).ToString, CorFrente, CorFundo, oFont)
                item1.SubItems.Add(IIf(CBool(Linha.Item(kField_Retificador)), Chr(254), Chr(168)).ToString, CorFrente, CorFundo, oFont)
                item1.SubItems.Add(IIf(CBool(Linha.Item(kField_ValeTroco)), Chr(254), Chr(168)).ToString, CorFrente, CorFundo, oFont)
                item1.SubItems.Add(IIf(CBool(Linha.Item(kField_ExtraConta)), Chr(254), Chr(168)).ToString, CorFrente, CorFundo, oFont)
                item1.SubItems.Add(IIf(CBool(Linha.Item(kField_Desconto)), Chr(254), Chr(168)).ToString, CorFrente, CorFundo, oFont)
                '
                item1.Tag = Linha.Item(kCampoPrmKey)
                '
                'Adiciona na ListView
                .Items.Add(item1)
            Next
        End With
        '
    End Sub
    '
    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' Loads the selected record through its Tag Id; LerRegistro first asks whether to save any
        ' pending changes.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        LerRegistro(CInt(ListView1.SelectedItems(0).Tag))
    End Sub
    '
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        ' Enter loads the highlighted record just as a click does.
        If e.KeyValue = Keys.Enter Then
            Call ListView1_Click(sender, New System.EventArgs())
        ElseIf e.KeyValue = Keys.Delete Then
            Call ListView1_Click(sender, New System.EventArgs())
            ' The Delete key first loads the selected record, so the delete acts on the row the
            ' user highlighted. Like the delete button, it is only for gidNivel below 2.
            If gidNivel < 2 Then Call BindingNavigatorDeleteItem_Click(sender, New System.EventArgs())
        End If
    End Sub
    '
    Private Sub ExcluiItemListView(ByVal Id As String)
        On Error Resume Next
        Dim posIndice As Integer
        With Me.ListView1
            ' IndexOfKey looks an item up by its Name key and gives -1 when none matches, in which
            ' case the list is left as it is.
            posIndice = .Items.IndexOfKey(Id)
            If posIndice > -1 Then
                .Items(posIndice).Remove()
            End If
        End With
    End Sub
#End Region
    '
End Class
