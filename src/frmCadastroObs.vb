' Maintains the Obs_Pedidos table, where each observation text belongs to a group, in a
' list-and-detail form. At load the form reads permissions and groups, then fills ListView1 with
' every row. It then loads a single row by key into m_DataSet, whose first table feeds
' BindingSource1 and the bound controls. Clicking a list item reloads m_DataSet with just that
' row, and saving writes m_DataSet back through SalvaDados and rebuilds the list. oCnOleDB is
' opened and closed around each database step, so each step expects it closed on entry.
' mbAddNewItem, mbEditItem and maPermissao together decide which navigator buttons are enabled.
#Region "Imports"
Imports System.Data.OleDb
Imports System.ComponentModel
#End Region

Public Class frmCadastroObs

#Region "Constantes/Atributos"
    ''' <summary>
    ''' Table written by SalvaDataSet and queried for the next free code by AtribuiValorPadrao.
    ''' </summary>
    Const kNomeTabela As String = "Obs_Pedidos"
    ''' <summary>
    ''' Key column: it becomes the DataTable primary key, is bound to Codigo, and is used as the
    ''' ListView item Name and Tag.
    ''' </summary>
    Const kCampoPrmKey As String = "Id_Obs"

    'Conexão
    Dim oCnOleDB As OleDbConnection

    ''' <summary>
    ''' Holds at most the one record being viewed, added or edited, never the whole table; the list
    ''' is built from a separate DataTable.
    ''' </summary>
    Dim m_DataSet As DataSet = New DataSet()
    ''' <summary>
    ''' True between AddNewItem and the next AtivaBotoes(False); it selects the add permission for
    ''' saving and switches off delete.
    ''' </summary>
    Dim mbAddNewItem As Boolean = False
    ''' <summary>
    ''' Set when LerRegistro finds the requested row; cleared with mbAddNewItem by
    ''' AtivaBotoes(False).
    ''' </summary>
    Dim mbEditItem As Boolean = False
    ''' <summary>
    ''' The same array is passed to LerConfigForm at load and to SalvaConfigForm at close.
    ''' </summary>
    Dim maDimensaoForm() As Integer = {50, 50, 454, 598}
    ''' <summary>
    ''' Filled by LerPermissoes; the code uses index 0 for add, 1 for modify and 2 for delete.
    ''' </summary>
    Dim maPermissao(2) As Boolean

    'Listview
    Dim m_SortingColumn As ColumnHeader = Nothing
#End Region

#Region "Formulário"
    Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Icon = My.Resources.Comanda_ico

        'Ler dimensões do form de variável global
        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

        'Não maximizar
        If WindowState = FormWindowState.Maximized Then
            ' Maximized is undone because Formulario_Resize fixes the width and lays out the
            ' controls from the form height.
            WindowState = FormWindowState.Normal
        End If

        'Conecta ao OleDB Banco de Dados
        If Conexao.AbreConexaoBancoDados(oCnOleDB, True, Nothing) = True Then
            ' The connection opened by AbreConexaoBancoDados serves the permission and group
            ' reads. It is closed before LerDados because LerDados opens it itself.
            Try
                LerPermissoes()
                CarregaGrupos()
                oCnOleDB.Close()
                'Ler dados
                LerDados()

                ' The key -1 is used only to create Tables(0) with the right schema for the
                ' binding below. It has no row unless such a key exists.
                LerRegistro(-1)

                ' Tables(0) only exists after LerRegistro has filled m_DataSet, so this order must
                ' be kept.
                BindingSource1.DataSource = m_DataSet.Tables(0)
                BindingNavigator1.BindingSource = BindingSource1

                AssociarDataBinding()

            Catch Ex As Exception
                MessageBox.Show(Ex.Message, "frmCadastroObs.Load")
            End Try
        Else
            Exit Sub
        End If
    End Sub

    Private Sub frmCadastroObs_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The form starts in browse mode: the detail panel, Save, Cancel and Delete are off until
        ' a record is loaded or added.
        AtivaBotoes(False)
    End Sub

    Private Sub Formulario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then Return 'Just quit

        ' Without the global flag the width is pinned at 598; with it, 598 is only a minimum.
        If m_Inicial.gbLiberarWidthForm Then
            If Me.Width < 598 Then
                Me.Width = 598
            End If
        Else
            Me.Width = 598
        End If

        If Me.Height < 420 Then
            Me.Height = 420
        End If

        ' The list stretches with the form. At the minimum height of 420 the group box is 230 and
        ' the list is 201 high.
        GroupBox1.Height = Me.Height - 190
        ListView1.Height = GroupBox1.Height - 29
    End Sub

    Private Sub Formulario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        e.Cancel = False
        BindingSource1.EndEdit()
        If m_DataSet.HasChanges Then
            ' When pending edits modify an existing row without the modify right, the form closes
            ' without asking and the edits are dropped.
            If AlterarNaoPermitido() = True Then
                Return
            End If
            Select Case MessageBox.Show("Houve alteração no registro. Deseja Salvar?", "Salva Dados", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    BindingNavigatorSaveItem_Click(BindingNavigatorSaveItem, New EventArgs())
                    ' A failed save leaves HasChanges True, so the form stays open; No closes and
                    ' discards, and Cancel keeps it open.
                    e.Cancel = m_DataSet.HasChanges
                Case Windows.Forms.DialogResult.No
                Case Else
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next

        'Salva dimensões da tela
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)

        ' The connection is disposed only here, after every open/close pair in the form has
        ' finished.
        oCnOleDB.Dispose()

        'Libera variável
        Me.Dispose()
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        BindingNavigatorHelp.PerformClick()
    End Sub

    Private Sub LerPermissoes()
        ' Fills maPermissao for this register from the user's level and role.
        Permissao.LerPermissaoCadastro(oCnOleDB, m_Inicial.gidNivel, m_Inicial.gidPapel, 1160, maPermissao)
    End Sub

    Private Function AlterarNaoPermitido() As Boolean
        On Error Resume Next
        ' Returns True only when a row is modified and the modify right (index 1) is missing.
        ' Added and deleted rows never trigger it.
        AlterarNaoPermitido = False
        If m_DataSet.HasChanges(DataRowState.Modified) = True Then
            'Se está alterando registro
            If maPermissao(1) = False Then
                AlterarNaoPermitido = True
            End If
        End If
    End Function

    Private Sub CarregaGrupos()
        Dim strSQL As String = "SELECT Id_Grupo, Grupo FROM Grupos ORDER BY Id_Grupo;"

        'Carregar Grupos_ComboBox com os dados da tabela Grupos
        Oper_Dados.CarregaComboBox(Grupos_ComboBox, oCnOleDB, strSQL, "Id_Grupo", "Grupo", 0, -1, FlatStyle.System)
    End Sub
#End Region

#Region "DataBinding"

    Private Sub AssociarDataBinding()
        Try
            ' Formatting is enabled on each binding, so the database values are converted for
            ' display in the controls.
            Codigo.DataBindings.Add(New Binding("Text", BindingSource1, kCampoPrmKey, True))
            Observacao.DataBindings.Add(New Binding("Text", BindingSource1, "Obs", True))
            ' The group is bound through SelectedValue, so the combo must already hold the
            ' Id_Grupo values from CarregaGrupos.
            Grupos_ComboBox.DataBindings.Add(New Binding("SelectedValue", BindingSource1, "Id_Grupo", True))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroObs.AssociarDataBinding")
        End Try
    End Sub

#End Region

#Region "BD"

    Private Sub LerDados()
        Dim strSQL As String = "SELECT Id_Obs, Obs, Id_Grupo FROM Obs_Pedidos ORDER BY Id_Grupo, Id_Obs"
        Dim dt As DataTable

        Try
            oCnOleDB.Open()

            ' The whole table, ordered by group and then code, is used only to fill the list. It
            ' is disposed afterwards and never bound.
            dt = Oper_Dados.GetDataTable(oCnOleDB, strSQL)
            CarregaListView1(dt)
            dt.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroObs.LerDados")
        Finally
            oCnOleDB.Close()
        End Try
    End Sub

    Private Sub LerRegistro(ByVal iCodigo As Integer)
        Dim strSQL As String
        Dim adapt As OleDbDataAdapter

        ' When the user saves pending changes, the clicked record is loaded after the save, unless
        ' it failed.
        If SalvouAlteração() = True AndAlso m_DataSet.HasChanges Then
            ' When the user chose to save but rows are still pending, the save failed. The current
            ' record stays on screen instead of being replaced.
            Exit Sub
        End If

        'Limpa dataset para trazer ultimos registros
        Try
            ' The old row is discarded before the fill so the table holds only the requested
            ' record.
            m_DataSet.Clear()
        Catch ex As Exception
        End Try

        Try

            oCnOleDB.Open()

            strSQL = "SELECT Id_Obs, Id_Grupo, Obs FROM Obs_Pedidos WHERE Id_Obs = @Id_Obs"
            Using comm As OleDbCommand = New OleDbCommand()
                With comm
                    .Connection = oCnOleDB
                    .CommandType = CommandType.Text
                    .CommandText = strSQL

                    ' The key is passed as a parameter, not joined into the SQL text.
                    .Parameters.AddWithValue("@Id_Obs", iCodigo)
                    adapt = New OleDbDataAdapter(comm)
                    adapt.Fill(m_DataSet)
                    adapt.Dispose()
                End With
            End Using

            Dim newDt As DataTable = m_DataSet.Tables(0)
            With newDt
                Dim keyColumn(0) As DataColumn
                keyColumn(0) = .Columns(kCampoPrmKey)
                ' The primary key on Id_Obs lets the adapter inside SalvaDados identify the row on
                ' update and delete.
                newDt.PrimaryKey = keyColumn

                If m_DataSet.Tables(0).Rows.Count > 0 Then
                    mbEditItem = True
                    AtivaBotoes(True)
                    ' The freshly read row starts Unchanged, so HasChanges only reports edits the
                    ' user makes afterwards.
                    m_DataSet.AcceptChanges()
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroObs.LerRegistro")
        Finally
            oCnOleDB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the user agreed and SalvaDataSet was attempted, and False when
    ''' nothing changed. Callers check HasChanges afterwards to see whether the write succeeded.
    ''' </summary>
    Private Function SalvouAlteração() As Boolean
        On Error Resume Next

        'Salvar alterações
        BindingSource1.EndEdit()

        If m_DataSet.HasChanges Then
            If AlterarNaoPermitido() = True Then
                ' A modification without the modify right is silently cancelled, and the function
                ' returns False.
                BindingSource1.CancelEdit()
                Exit Function
            End If

            Select Case MessageBox.Show(My.Resources.ALL_MSG_DESEJA_SALVAR, My.Resources.ALL_TIT_SALVA_ALTERACAO, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    Me.Validate()
                    SalvaDataSet()
                    SalvouAlteração = True
                    Exit Function
                Case Windows.Forms.DialogResult.No
                Case Else
                    Exit Function
            End Select

            ' Reached only for No: the pending edit on the current item is cancelled.
            BindingSource1.CancelEdit()
        End If
    End Function

    Private Sub SalvaDataSet()
        If m_DataSet.HasChanges = False Then
            Exit Sub
        End If

        'Guarda registro corrente do listview
        Dim iPosicaoListView As Integer = PosicaoListView.GuardaPosicaoListView(ListView1, mbAddNewItem, mbEditItem, Codigo.Text)

        'Salva dados
        Try
            oCnOleDB.Open()
            SalvaDados.SalvaDataSet(oCnOleDB, m_DataSet, kNomeTabela, Nothing, Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroObs.SalvaDataSet: Obs_Pedidos")
        Finally
            oCnOleDB.Close()
        End Try

        'Ler dados
        LerDados()

        'Retorna registro corrente do listview
        PosicaoListView.RetornaPosicaoListView(ListView1, iPosicaoListView, mbAddNewItem)

        ' This comes last because RetornaPosicaoListView above still needs mbAddNewItem, and
        ' AtivaBotoes(False) clears both flags.
        AtivaBotoes(False)
    End Sub
#End Region

#Region "TextBoxes"

    Private Sub Codigo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codigo.KeyPress
        Oper_Diversas.SoNumero(e.KeyChar, 0, "")
    End Sub

    Private Sub TextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Observacao.KeyDown, Codigo.KeyDown
        If e.KeyValue = Keys.Enter Then
            ' Moving focus with Tab also raises TextBox_Validating on the field being left.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Observacao.Validating, Codigo.Validating
        On Error Resume Next
        e.Cancel = False
        ' Outside add or edit mode the fields are not checked, so browsing never blocks focus.
        If mbAddNewItem = False And mbEditItem = False Then
            Exit Sub
        End If

        Dim control As TextBox
        control = CType(sender, TextBox)
        Select Case control.Name
            Case "Codigo"
                ' Val returns 0 for empty text or text that doesn't start with a number, so "" and
                ' "abc" are both refused, as is "0".
                If Val(control.Text) = 0 Then
                    MessageBox.Show(My.Resources.F15_MSG_CODIGO_BRANCO, My.Resources.ALL_TIT_CODIGO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                End If
            Case "Observacao"
                If control.Text.Trim.Length = 0 Then
                    MessageBox.Show(My.Resources.F15_MSG_DESCRICAO_BRANCO, My.Resources.ALL_TIT_DESCRICAO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                End If
        End Select

        If e.Cancel And mbAddNewItem = False Then
            ' For an existing record a failed check reverts the current row's bound values. A new
            ' row is kept so the user can correct it.
            BindingSource1.CancelEdit()
        End If
    End Sub

#End Region

#Region "BindingNavigator"

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        Try
            If BindingSource1.Count > 0 Then
                ' The table is emptied so the new row is its only row and the save writes just
                ' that insert.
                m_DataSet.Clear()
            End If
        Catch ex As Exception
        End Try

        Try

            Codigo.Focus()
            BindingSource1.AddNew()
            mbAddNewItem = True

            AtivaBotoes(True)

            ' The next free code is read from the table and shown in Codigo before the user types
            ' the text.
            AtribuiValorPadrao()
            Observacao.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroObs.AddNewItem")
        End Try
    End Sub

    Private Sub AtribuiValorPadrao()
        Codigo.Text = Oper_Dados.ProximoCodigo(oCnOleDB, kNomeTabela, kCampoPrmKey)
    End Sub

    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click
        Try
            ' Codigo and Observacao are checked through the same Validating handler, and the save
            ' stops if either fails.
            If Not Oper_Diversas.ValidaCampos(AddressOf TextBox_Validating, Codigo, Observacao) Then Exit Sub
            ' Mono's Validate does nothing: moving the focus off the field raises its Validating check there.
            ListView1.Focus()
            Me.Validate()
            ' Runs before EndEdit so the control values are pushed into the row before it is
            ' committed.
            Oper_Diversas.GravaVinculos(BindingSource1)
            BindingSource1.EndEdit()

            'Gravar alterações
            SalvaDataSet()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroObs.AddNewItem")
        End Try
    End Sub

    Private Sub CancelaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorCancela.Click
        Try

            BindingSource1.CancelEdit()
            ' Clearing the table drops the pending row, so HasChanges is False when the form later
            ' closes.
            m_DataSet.Clear()

            AtivaBotoes(False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        On Error Resume Next

        If BindingSource1.Count > 0 Then
            ' The observation text of the current row is shown in the confirmation prompt.
            Dim strNomeExcluir As String = m_DataSet.Tables(0).Rows(BindingSource1.Position).Item("Obs").ToString

            If m_Inicial.MensagemExclusao(strNomeExcluir) = Windows.Forms.DialogResult.Yes Then
                ' RemoveCurrent marks the row deleted, and SalvaDataSet then sends the DELETE and
                ' refreshes the list.
                BindingSource1.RemoveCurrent()
                SalvaDataSet()
            End If
        End If
    End Sub

    Private Sub RefrescaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorRefresca.Click
        If mbAddNewItem = False And mbEditItem = False Then
            ' Groups are reloaded only outside add or edit mode; the list is always reloaded.
            CarregaGrupos()
        End If
        LerDados()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
        On Error Resume Next
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Cadastro_de_Observacao_Pedido)
    End Sub

    Private Sub SairToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
        'Close the Form
        Me.Close()
    End Sub

    Private Sub AtivaBotoes(ByVal bval As Boolean)
        'Ativar guia de informações
        Panel1.Enabled = bval

        'Ativar Salvar
        BindingNavigatorSaveItem.Enabled = bval

        'Ativar Cancela
        BindingNavigatorCancela.Enabled = bval

        ' Delete needs a loaded existing record, so it stays off while adding.
        BindingNavigatorDeleteItem.Enabled = (mbEditItem = True And bval = True)
        BindingNavigatorAddNewItem.Enabled = Not bval

        BindingNavigatorAddNewItem.Enabled = BindingNavigatorAddNewItem.Enabled And maPermissao(0)
        ' Each button is further limited by its right. With rights {True, False, True} while
        ' editing, Delete is on, Add is off, and Save is off.
        BindingNavigatorDeleteItem.Enabled = BindingNavigatorDeleteItem.Enabled And maPermissao(2)
        ' In VB And binds tighter than Or, so this reads (add right And adding) Or (edit right And
        ' editing). The delete button saves its deletion itself.
        BindingNavigatorSaveItem.Enabled = BindingNavigatorSaveItem.Enabled And (maPermissao(0) And mbAddNewItem _
                         Or maPermissao(1) And mbEditItem)

        ' Turning the buttons off also ends add or edit mode and returns focus to the list.
        If bval = False Then
            mbAddNewItem = bval
            mbEditItem = bval
            ListView1.Focus()
        End If
    End Sub

#End Region

#Region "ListView"

    Private Sub CarregaListView1(ByRef dt As DataTable)
        On Error Resume Next

        With ListView1
            ' Clear removes both the columns and the items, so the headers are rebuilt on every
            ' reload.
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .MultiSelect = False
            .GridLines = True

            .Columns.Add(My.Resources.F15_COL_LISTVIEW_OBS, 374, HorizontalAlignment.Left)
            .Columns.Add(My.Resources.ALL_TIT_CODIGO, 70, HorizontalAlignment.Right)
            .Columns.Add(My.Resources.ALL_TIT_GRUPO, 70, HorizontalAlignment.Right)

            IncluiItemsListView1(dt)

        End With

    End Sub

    Private Sub IncluiItemsListView1(ByVal dt As DataTable)
        On Error Resume Next

        Dim aListItem As ListViewItem
        Dim dr As DataRow

        With ListView1
            For Each dr In dt.Rows
                aListItem = New ListViewItem(dr("obs").ToString, 0)
                ' The key string as Name lets ExcluiItemListView find the item with IndexOfKey.
                ' The Tag keeps the key value that ListView1_Click hands to LerRegistro.
                aListItem.Name = dr(kCampoPrmKey).ToString
                aListItem.SubItems.Add(dr(kCampoPrmKey).ToString)
                ' The lowercase names still match the selected columns, since DataTable column
                ' lookup ignores case when no two names differ only by case.
                aListItem.SubItems.Add(dr("id_grupo").ToString)

                aListItem.Tag = dr(kCampoPrmKey)

                'Incluir Obs
                .Items.Add(aListItem)
            Next
        End With
    End Sub

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' The Tag is converted to Integer because LerRegistro takes the key as an Integer
        ' parameter.
        LerRegistro(CType(ListView1.SelectedItems(0).Tag, Integer))
    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyValue = Keys.Enter Then
            If ListView1.SelectedItems.Count > 0 Then ListView1_Click(sender, New EventArgs)
        ElseIf e.KeyValue = Keys.Delete AndAlso ListView1.SelectedItems.Count > 0 Then
            ' The row is loaded first so the delete acts on the selected item, and it runs only
            ' with the delete right.
            ListView1_Click(sender, New EventArgs)
            If maPermissao(2) Then BindingNavigatorDeleteItem_Click(sender, New EventArgs)
        End If
    End Sub

    Private Sub ExcluiItemListView(ByVal Id As String)
        On Error Resume Next

        Dim iPosAux As Integer

        With ListView1
            iPosAux = .Items.IndexOfKey(Id)
            ' An unknown key gives -1 from IndexOfKey, and nothing is removed.
            If iPosAux > -1 Then
                .Items(iPosAux).Remove()
            End If
        End With
    End Sub

    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' The clicked column index and the m_SortingColumn field are both handed to
        ' SortListView.Sort.
        SortListView.Sort(ListView1, m_SortingColumn, e.Column)
    End Sub

#End Region

End Class
