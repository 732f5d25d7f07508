' Maintains the Garcons table through a Windows Forms screen. A list view shows every waiter whose
' key is above zero, and clicking or searching an entry loads that single record into m_DataSet,
' whose table BindingSource1 binds to the edit controls. Each database method opens the shared
' OleDb connection and closes it in Finally. Pending edits are committed with EndEdit and offered
' for saving before another record is loaded or the form closes. SalvaDataSet writes the changes,
' rebuilds the list and restores its position, and the permissions read at load gate adding,
' editing, deleting and printing.
Imports System.IO
Imports System.Data.OleDb


Public Class frmCadastroGarcons

    Private Const kNomeTabela As String = "Garcons"
    Private Const kCampoPrmKey As String = "Id_Garcom"
    Private Const kCampoAux As String = "pkAux"
    ''' <summary>
    ''' Holds the pkAux column, which LerRegistro fills with a copy of Id_Garcom as read, so
    ''' SalvaDados gets the stored key next to the editable Codigo value.
    ''' </summary>
    Private oPrmKeyAux() As Object = {kCampoAux}
    Private oPrimaryKey() As Object = {kCampoPrmKey}
    ''' <summary>
    ''' Opened by AbreConexaoBancoDados at load and then opened and closed around each query by the
    ''' methods below; it is disposed in FormClosed.
    ''' </summary>
    Private oCnOleDB As OleDbConnection
    Private m_DataSet As New DataSet
    ''' <summary>
    ''' mbAddNewItem and mbEditItem tell AtivaBotoes, SalvaDataSet and MaxListViewButton whether a
    ''' new row or a loaded record is being worked on; AtivaBotoes(False) resets both.
    ''' </summary>
    Private mbAddNewItem As Boolean = False
    Private mbEditItem As Boolean = False
    ''' <summary>
    ''' Indexes as used below: 0 gates adding, 1 saving modified rows, 2 deleting and 3 printing.
    ''' </summary>
    Private maPermissao(3) As Boolean
    Private maDimensaoForm() As Integer = {50, 50, 496, 678}
    Private m_SortingColumn As ColumnHeader = Nothing

    Private Sub Formulario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Garcom_ico
        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True)
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
        ' The permission read needs an open connection, so it runs first and the connection is
        ' closed before the methods that open it themselves.
        If Not Conexao.AbreConexaoBancoDados(oCnOleDB, True) Then
            Exit Sub
        End If
        Try
            LerPermissoes()
            oCnOleDB.Close()
            CarregaCombox()
            LerDados()
            ' Key -1 is never listed, because the list query keeps only keys above zero; this call
            ' makes Tables(0) exist with its columns before it is bound on the next line.
            LerRegistro(-1)
            Me.BindingSource1.DataSource = m_DataSet.Tables(0)
            Me.BindingNavigator1.BindingSource = Me.BindingSource1
            ' Runs once only, because WinForms throws when the same control property is bound a
            ' second time.
            AssociarDataBinding()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Formulario_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Codigo takes at most four digits, so a typed code is at most 9999.
        Me.Codigo.MaxLength = 4
        Me.BindingNavigatorDeleteItem.Visible = m_Inicial.gidNivel < 2
        Me.Foto_TextBox.SendToBack()
        If m_Inicial.gbLiberarWidthForm Then
            ' A zero size removes the maximum size limit; otherwise the width is capped at 678
            ' while the height can grow.
            Me.MaximumSize = New System.Drawing.Size(0, 0)
        Else
            Me.MaximumSize = New System.Drawing.Size(678, 1500)
        End If
        AtivaBotoes(False)
        PesquisaTextBox.Focus()
    End Sub

    Private Sub Formulario_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        e.Cancel = False
        ' Commits the edit in progress to the row so that HasChanges sees it.
        BindingSource1.EndEdit()
        If Not m_DataSet.HasChanges Then Exit Sub
        ' A modified record without edit permission closes without a prompt, so its changes are
        ' dropped.
        If AlterarNaoPermitido() Then Exit Sub

        Select Case MessageBox.Show(My.Resources.ALL_MSG_DESEJA_SALVAR, My.Resources.ALL_TIT_SALVA_ALTERACAO, _
            MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            Case Windows.Forms.DialogResult.Yes
                BindingNavigatorSaveItem_Click(BindingNavigatorSaveItem, New System.EventArgs())
                ' The form stays open when changes remain after the save, for example because
                ' DadosOK rejected the data.
                e.Cancel = m_DataSet.HasChanges

            Case Windows.Forms.DialogResult.No

            Case Windows.Forms.DialogResult.Cancel
                e.Cancel = True

        End Select
    End Sub

    Private Sub Formulario_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SalvaConfigForm(Me, maDimensaoForm)
        oCnOleDB.Dispose()
        With MDIParent1
            ' Reloads the waiter photos on the MDI parent so they reflect any added or changed
            ' picture.
            CargaImagem.CarregaImagemFotoGarcons(.ImageList_FotoGarcons)
        End With
        Me.Dispose()
    End Sub

    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Me.BindingNavigatorHelp.PerformClick()
    End Sub

    Private Sub CarregaCombox()
        Dim SQL As String
        Try
            oCnOleDB.Open()
            ' Roles 0 and 1 are left out of the combo; the id column feeds SelectedValue, which is
            ' bound to Id_Papel.
            SQL = "SELECT Id_Papel, Papel, Nivel " & _
                  "FROM Papeis WHERE Id_Papel > 1 " & _
                  "ORDER BY Id_Papel"
            Oper_Dados.CarregaComboBox(Papel_ComboBox, oCnOleDB, SQL, "id_papel", "papel", 4, -1, FlatStyle.System)
        Catch Ex As Exception

        Finally
            oCnOleDB.Close()
        End Try
    End Sub

    Private Sub LerPermissoes()
        Permissao.LerPermissaoCadastro(oCnOleDB, m_Inicial.gidNivel, m_Inicial.gidPapel, 1130, maPermissao)
        ' Both print buttons share the print permission in index 3.
        Me.BindingNavigatorPrint1.Enabled = maPermissao(3)
        Me.BindingNavigatorPrint2.Enabled = maPermissao(3)
    End Sub

    Private Function AlterarNaoPermitido() As Boolean
        On Error Resume Next
        AlterarNaoPermitido = False
        ' Only modified rows count. A new row still being added does not, so its save prompt is
        ' always offered.
        If m_DataSet.HasChanges(DataRowState.Modified) AndAlso Not maPermissao(1) Then
            AlterarNaoPermitido = True
        End If
    End Function
    Private Sub AssociarDataBinding()
        Try
            Codigo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, kCampoPrmKey, True))
            Nome.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "Nome", True))
            CI.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "CI", True))
            CPF.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "CPF", True))
            Telefone.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "Telefone", True))
            Foto_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "Foto", True))
            Sexo_ComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "Sexo", True))
            ' The role combo binds its SelectedValue, which holds the Id_Papel key and not the
            ' shown text.
            Papel_ComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.BindingSource1, "Id_Papel", True))
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "frmCadastroGarcons.AssociarDataBinding")
        End Try
    End Sub

    Private Sub LerDados(Optional iColClick As Integer = -1)
        Dim Sql As String
        Dim DataTable As DataTable
        ' The list shows only these four columns; the full record comes from LerRegistro when an
        ' item is chosen.
        Sql = "SELECT Id_Garcom, Nome, Telefone, CPF " & _
              "FROM Garcons WHERE Id_Garcom > 0 " & _
              "ORDER BY Nome"
        Try
            oCnOleDB.Open()
            DataTable = GetDataTable(oCnOleDB, Sql)
            CarregaListView1(DataTable)
            DataTable.Dispose()
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "frmCadastroGarcons.LerDados")
        Finally
            oCnOleDB.Close()
        End Try
    End Sub

    Private Sub LerRegistro(ByVal Id_Garcom As Integer)
        Dim sSql As String
        ' When the pending changes are saved, SalvaDataSet rebuilds the list and restores its
        ' position; the requested record is then loaded below. A failed save keeps its edits.
        If SalvouAlteração() AndAlso m_DataSet.HasChanges Then Exit Sub
        Try
            ' Removes the previous record so that the table holds at most the one loaded row.
            m_DataSet.Clear()
        Catch exNothing As Exception
        End Try
        ' pkAux repeats the key as read, so the row keeps its stored key even when Codigo is
        ' edited.
        sSql = "SELECT Id_Garcom, Id_Garcom As pkAux, Nome, Telefone, CI, CPF, Foto, Sexo, Id_Papel " & _
               "FROM Garcons WHERE Id_Garcom = @Id_Garcom"
        Try
            oCnOleDB.Open()
            GetDataSet(m_DataSet, oCnOleDB, sSql, "@Id_Garcom", Id_Garcom)
            If m_DataSet.Tables(0).Rows.Count > 0 Then
                DefinePrimaryKey(m_DataSet.Tables(0), oPrimaryKey)
                ' ApresentaFoto may clear Foto_TextBox and, through its binding, the row; the
                ' AcceptChanges below marks the loaded row unchanged so this does not count as an
                ' edit.
                ApresentaFoto(Foto_TextBox.Text, Sexo_ComboBox.Text)
                mbEditItem = True
                AtivaBotoes(True)
                m_DataSet.AcceptChanges()
                ' Opens the edit panel if the list was maximized.
                If Not Panel1.Visible Then Me.MaxListViewButton.PerformClick()
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "frmCadastroGarcons.LerRegistro")
        Finally
            oCnOleDB.Close()
        End Try
    End Sub

    Private Function SalvouAlteração() As Boolean
        ' Returns False unless the user chose Yes and the data passed DadosOK; LerRegistro then
        ' clears the data set anyway.
        On Error Resume Next
        BindingSource1.EndEdit()
        If Not m_DataSet.HasChanges() Then Exit Function
        ' A modification without edit permission is discarded without asking.
        If AlterarNaoPermitido() Then BindingSource1.CancelEdit() : Exit Function
        Select Case MessageBox.Show(My.Resources.ALL_MSG_DESEJA_SALVAR, My.Resources.ALL_TIT_SALVA_ALTERACAO, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case Windows.Forms.DialogResult.Yes
                If DadosOK() Then
                    Me.Validate()
                    SalvaDataSet()
                    SalvouAlteração = True
                End If
            Case Windows.Forms.DialogResult.No
                ' Reverts only the current binding edit; LerRegistro then clears the data set and
                ' drops the rest.
                BindingSource1.CancelEdit()
        End Select
    End Function

    ''' <summary>
    ''' The default 16 is DataRowState.Modified. Only DataRowState.Deleted (8), passed by the delete
    ''' button, triggers the Usuarios update below.
    ''' </summary>
    Private Sub SalvaDataSet(Optional ByVal iDataRowState As Integer = 16, Optional ByVal Id_Garcom As Integer = 0)
        Dim UltimaPosicao As Integer
        Dim Sql As String
        If Not m_DataSet.HasChanges Then Exit Sub
        ' The position is taken before saving because LerDados rebuilds the list view and loses
        ' the selection.
        UltimaPosicao = PosicaoListView.GuardaPosicaoListView(ListView1, mbAddNewItem, mbEditItem, Codigo.Text)

        Try
            oCnOleDB.Open()
            SalvaDados.SalvaDataSet(oCnOleDB, m_DataSet, kNomeTabela, Nothing, oPrimaryKey, oPrmKeyAux)
            If iDataRowState.Equals(DataRowState.Deleted) Then
                ' Unlinks users from the deleted waiter; deleting waiter 12 runs UPDATE Usuarios
                ' SET Id_Garcom = 0 WHERE Id_Garcom = 12.
                Sql = String.Format("UPDATE Usuarios SET Id_Garcom = 0 WHERE Id_Garcom = {0}", Id_Garcom)
                ExecutaSQL(oCnOleDB, Sql)
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "frmCadastroGarcons.SalvaDataSet: Garcons")
        Finally
            oCnOleDB.Close()
        End Try
        ' The list is reloaded even when the save failed, after the error message.
        LerDados()
        ' Aponta para último item incluso ou editado para exibir as informações deste item.
        PosicaoListView.RetornaPosicaoListView(ListView1, UltimaPosicao, mbAddNewItem)
        AtivaBotoes(False)
    End Sub

    Private Sub Codigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Codigo.KeyPress
        ' Key filtering is left to the shared SoNumero helper; the CPF box passes different
        ' arguments to it below.
        SoNumero(e.KeyChar, 0, "")
    End Sub

    Private Sub CPF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CPF.KeyPress
        SoNumero(e.KeyChar, 1, "-")
    End Sub

    Private Sub TextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Nome.KeyDown, _
        Codigo.KeyDown, CI.KeyDown, CPF.KeyDown
        ' Enter moves focus to the next control by simulating Tab.
        If e.KeyValue = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles BindingNavigatorAddNewItem.Click
        Try
            ' Drops the loaded record so the BindingSource holds only the new row.
            If Me.BindingSource1.Count > 0 Then m_DataSet.Clear()
        Catch Ex As Exception
        End Try
        If Not Panel1.Visible Then Me.MaxListViewButton.PerformClick()
        Try
            Codigo.Focus()
            Me.BindingSource1.AddNew()
            ' The flag is set before AtivaBotoes so that the add permission enables Save.
            mbAddNewItem = True
            AtivaBotoes(True)
            AtribuiValorPadrao()
            Nome.Focus()
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "frmCadastroGarcons.BN_AddNewItem_Click")
        End Try
    End Sub

    Private Sub AtribuiValorPadrao()
        On Error Resume Next
        ' The new key comes from ProximoCodigo on the table's key column. The other defaults are
        ' written to the controls and reach the new row through their bindings.
        Codigo.Text = ProximoCodigo(oCnOleDB, kNomeTabela, kCampoPrmKey)
        CI.Text = ""
        CPF.Text = ""
        Foto_PictureBox.Image = Nothing
        Sexo_ComboBox.Text = "M"
        ' Role 4 is preselected in the combo.
        Papel_ComboBox.SelectedValue = 4
    End Sub

    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
          Handles BindingNavigatorSaveItem.Click
        Try
            If DadosOK() Then
                ' Moving focus out of the field being edited makes its binding write the value to
                ' the row before Validate and EndEdit.
                PesquisaTextBox.Focus()
                Me.Validate()
                Oper_Diversas.GravaVinculos(BindingSource1)
                Me.BindingSource1.EndEdit()
                SalvaDataSet()
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "frmCadastroGarcons.BN_SaveItem_Click")
        End Try
    End Sub

    Private Sub CancelaToolStripButton_Click(sender As Object, e As System.EventArgs) _
        Handles BindingNavigatorCancela.Click
        Try
            BindingSource1.CancelEdit()
            ' Clears the record so that nothing is pending when another item is chosen or the form
            ' closes.
            m_DataSet.Clear()
            AtivaBotoes(False)
            PesquisaTextBox.Focus()
        Catch
        End Try
    End Sub

    Private Function DadosOK() As Boolean
        On Error Resume Next
        DadosOK = False
        ' Val("") is 0, so an empty code fails here, while "0012" gives 12 and passes.
        If Val(Codigo.Text) = 0 Then
            MessageBox.Show(My.Resources.F11_MSG_CODIGO_EM_BRANCO, My.Resources.ALL_TIT_CODIGO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Codigo.Focus()
        ElseIf Nome.Text.Trim.Length = 0 Then
            MessageBox.Show(My.Resources.F11_MSG_NOME_EM_BRANCO, My.Resources.ALL_TIT_NOME, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Nome.Focus()
        ElseIf Sexo_ComboBox.Text.Trim.Length = 0 Then
            MessageBox.Show(My.Resources.F11_MSG_SEXO_EM_BRANCO, My.Resources.F11_TIT_SEXO_EM_BRANCO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Sexo_ComboBox.Focus()
        ElseIf Papel_ComboBox.SelectedIndex = -1 Then
            MessageBox.Show(My.Resources.F11_TIT_PERMISSAO_EM_BRANCO, My.Resources.F11_MSG_PERMISSAO_EM_BRANCO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Papel_ComboBox.Focus()
        Else
            DadosOK = True
        End If
        If Not DadosOK Then
            ' For an existing record a failed check reverts the current edit; a new row is kept so
            ' the user can correct it.
            If Not mbAddNewItem Then Me.BindingSource1.CancelEdit()
        End If
    End Function

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        On Error Resume Next
        Dim nomeGarcom As String
        Dim Id_Garcom As Integer
        ' The data set holds only the loaded record, so the row at Position is the one shown.
        If Me.BindingSource1.Count > 0 Then
            nomeGarcom = m_DataSet.Tables(0).Rows(BindingSource1.Position)("Nome").ToString
            ' Name and key are read before RemoveCurrent, which deletes the row; a missing key
            ' gives 0.
            Id_Garcom = CToInt(m_DataSet.Tables(0).Rows(BindingSource1.Position)(kCampoPrmKey), 0)
            If m_Inicial.MensagemExclusao(nomeGarcom) = Windows.Forms.DialogResult.Yes Then
                BindingSource1.RemoveCurrent()
                ' The deletion is saved at once and also clears the Usuarios references to this
                ' key.
                SalvaDataSet(DataRowState.Deleted, Id_Garcom)
            End If
        End If

    End Sub

    Private Sub RefrescaToolStripButton_Click(sender As Object, e As System.EventArgs) Handles BindingNavigatorRefresca.Click
        ' Rebuilds only the list and leaves the loaded record as it is.
        LerDados()
    End Sub

    Private Sub HelpToolStripButton_Click(sender As Object, e As System.EventArgs) Handles BindingNavigatorHelp.Click
        On Error Resume Next
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Cadastro_de_Garcons)
    End Sub

    Private Sub SairToolStripButton_Click(sender As Object, e As System.EventArgs) Handles BindingNavigatorSair.Click
        Me.Close()
    End Sub

    Private Sub BuscaRegistro_Click(sender As Object, e As System.EventArgs) Handles BindingNavigatorBusca.Click
        PesquisaTextBox.Text = ""
        PesquisaTextBox.Focus()
    End Sub

    Private Sub AtivaBotoes(bval As Boolean)
        Panel1.Enabled = bval
        BindingNavigatorSaveItem.Enabled = bval
        BindingNavigatorCancela.Enabled = bval
        ' Delete needs a loaded existing record, never a new one, and the delete permission
        ' checked below. Add is available only while the panel is inactive and needs the add
        ' permission.
        BindingNavigatorDeleteItem.Enabled = (mbEditItem And bval)
        BindingNavigatorAddNewItem.Enabled = Not bval
        BindingNavigatorAddNewItem.Enabled = (BindingNavigatorAddNewItem.Enabled And maPermissao(0))
        BindingNavigatorDeleteItem.Enabled = (BindingNavigatorDeleteItem.Enabled And maPermissao(2))
        ' Save needs the panel active plus add permission while adding or edit permission while
        ' editing; the delete button saves its deletion itself.
        BindingNavigatorSaveItem.Enabled = BindingNavigatorSaveItem.Enabled AndAlso ((maPermissao(0) AndAlso mbAddNewItem) OrElse (maPermissao(1) AndAlso mbEditItem))
        If Not bval Then
            mbAddNewItem = bval
            mbEditItem = bval
            ' Clearing the flags here ends any add or edit state, so the next AtivaBotoes(True)
            ' needs them set again.
            Foto_PictureBox.Image = Nothing
        End If
    End Sub

    Private Sub MaxListViewButton_Click(sender As Object, e As EventArgs) Handles MaxListViewButton.Click
        ' The panel can always be opened, but it cannot be hidden while a record is being added or
        ' edited.
        If Not Panel1.Visible OrElse Not (mbAddNewItem OrElse mbEditItem) Then
            AjustaDimensoesQuadro(Panel1.Visible)
            Panel1.Visible = Not Panel1.Visible
        End If
    End Sub

    Private Sub AjustaDimensoesQuadro(bOpcao As Boolean)
        ' True means the panel is about to hide, so the list box grows upward. On a form 600 high
        ' the group box becomes 516 high and the list 456, against 358 and 298 below the panel.
        If bOpcao Then
            GroupBox1.Location = New Point(11, 36)
            GroupBox1.Height = Me.Height - 84
            Me.ToolTip1.SetToolTip(MaxListViewButton, My.Resources.ALL_MINIMIZA_LISTA_ABAIXO)
            PesquisaTextBox.Focus()
        Else
            GroupBox1.Location = New Point(11, 193)
            GroupBox1.Height = Me.Height - 242
            Me.ToolTip1.SetToolTip(MaxListViewButton, My.Resources.ALL_MAXIMIZA_LISTA_ABAIXO)
        End If
        ListView1.Height = GroupBox1.Height - 60
    End Sub

    Private Sub CarregaListView1(ByRef dt As DataTable)
        On Error Resume Next
        With ListView1
            ' Clear removes the columns too, so they are added again on each reload.
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .MultiSelect = False
            .GridLines = True
            .Columns.Add(My.Resources.ALL_TIT_NOME, 310, HorizontalAlignment.Left)
            .Columns.Add(My.Resources.ALL_TIT_CODIGO, 60, HorizontalAlignment.Right)
            .Columns.Add(My.Resources.ALL_COL_LISTVIEW_TELEFONE, 110, HorizontalAlignment.Left)
            .Columns.Add(My.Resources.ALL_COL_LISTVIEW_CPF, 110, HorizontalAlignment.Left)
            IncluiItemsListView1(dt)
        End With
    End Sub

    Private Sub IncluiItemsListView1(dt As DataTable)
        On Error Resume Next
        Dim item As ListViewItem
        Dim drow As DataRow
        With ListView1
            For Each drow In dt.Rows
                item = New ListViewItem(drow("Nome").ToString, 0)
                ' The key string as Name lets ExcluiItemListView find the item with IndexOfKey,
                ' and the Tag holds the key that ListView1_Click passes to LerRegistro.
                item.Name = drow(kCampoPrmKey).ToString
                item.SubItems.Add(drow(kCampoPrmKey).ToString)
                item.SubItems.Add(drow("Telefone").ToString)
                item.SubItems.Add(drow("CPF").ToString)
                item.Tag = drow(kCampoPrmKey)
                .Items.Add(item)
            Next
        End With
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListView1.Click
        ' LerRegistro may first ask to save the record being edited.
        LerRegistro(CInt(ListView1.SelectedItems.Item(0).Tag))
    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyValue = Keys.Return Then
            If ListView1.SelectedItems.Count > 0 Then ListView1_Click(sender, New System.EventArgs())
        ElseIf e.KeyValue = Keys.Delete AndAlso ListView1.SelectedItems.Count > 0 Then
            ' The item is loaded first so that the delete button acts on the selected waiter.
            ListView1_Click(sender, New System.EventArgs())
            If maPermissao(2) Then BindingNavigatorDeleteItem_Click(sender, New System.EventArgs())
        End If
    End Sub

    Private Sub ExcluiItemListView(Id As String)
        On Error Resume Next
        Dim Index As Integer
        With ListView1
            Index = .Items.IndexOfKey(Id)
            ' An unknown key gives -1 and nothing is removed.
            If Index > -1 Then .Items(Index).Remove()
        End With
    End Sub

    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' The clicked column index and m_SortingColumn go to the shared Sort helper.
        Sort(ListView1, m_SortingColumn, e.Column)
    End Sub

    Private Sub PesquisaTextBox_TextChanged(sender As Object, e As EventArgs) Handles PesquisaTextBox.TextChanged
        On Error Resume Next
        Dim Index As Integer
        ' Each keystroke selects and scrolls to the first match without loading the record; -1
        ' means no match.
        Index = BuscaIndexItem(ListView1, Me.PesquisaTextBox.Text)
        If Index > -1 Then
            With Me.ListView1.Items(Index)
                .Focused = True
                .Selected = True
                .EnsureVisible()
            End With
        End If
    End Sub

    Private Sub PesquisaTextBox_TextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles PesquisaTextBox.KeyDown
        If e.KeyValue = Keys.Down Then Me.ListView1.Focus()
    End Sub

    Private Sub PesquisaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PesquisaTextBox.KeyPress
        On Error Resume Next
        Dim Index As Integer
        ' Asc 13 is Enter. On a match the box takes the item's first column and the record is
        ' loaded; with no match the box is cleared.
        If Asc(e.KeyChar) = 13 Then
            If PesquisaTextBox.Text <> "" Then
                Index = BuscaIndexItem(ListView1, PesquisaTextBox.Text)
                If Index > -1 Then
                    With Me.ListView1.Items(Index)
                        Me.PesquisaTextBox.Text = .SubItems(0).Text
                        .Focused = True
                        .Selected = True
                        .EnsureVisible()
                        ListView1_Click(sender, New System.EventArgs())
                    End With
                Else
                    Me.PesquisaTextBox.Text = String.Empty
                    Me.PesquisaTextBox.Focus()
                End If
            End If
            ' Zeroing the character and marking it handled stops the default handling of Enter in
            ' the text box.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    Private Sub Print40c_ToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorPrint1.Click
        ' Button2 makes No the default answer for the 40-column report.
        If MessageBox.Show(My.Resources.ALL_MSG_CONF_RELAT_40COL, My.Resources.ALL_TIT_CONF_RELAT_40COL, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            With New Relatorios
                .CadastroGarcons()
            End With
        End If
    End Sub

    Private Sub PrintA4_ToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorPrint2.Click
        With New AbrirReportViewer
            .LarguraFormulario = 750
            .AlturaFormulario = 560
            .ArquivoRelatorio = "CadastroGarcons.rdlc"
            .DataSource = "DB_ComandaDataSet1_Garcons"
            ' Uses the same key-above-zero filter as the list.
            .StringSql = String.Format("SELECT * FROM {0} WHERE Id_Garcom > 0 ORDER BY Nome", kNomeTabela)
            .TituloFormulario = My.Resources.F11_TIT_RELATORIO_CADASTRO
            .AbrirfrmReportViewer()
        End With
    End Sub

    Private Sub ApresentaFoto(fileName As String, sexo As String)
        ' The PictureBox's InitialImage stands in for "M" and its ErrorImage for any other value
        ' when there is no photo.
        Dim ImgNoImage As Image = If(sexo.ToUpper = "M", Foto_PictureBox.InitialImage, Foto_PictureBox.ErrorImage)
        Try
            fileName = fileName.Trim
            If fileName.Length > 0 Then
                Dim Pasta As String
                Pasta = AddPath(m_Inicial.gsPastaTrabalho, "\imgGarc\")
                Dim Conta As Integer = 0
                Dim Sair As Boolean = True
                ' First pass tries the work folder's imgGarc subfolder; if that folder is missing,
                ' a second pass tries the database folder. Conta > 1 ends the loop after two
                ' passes, and if neither folder exists the image is left unchanged.
                Do
                    If Directory.Exists(Pasta) Then
                        fileName = Pasta + fileName
                        If File.Exists(fileName) Then
                            ' Image.FromFile keeps the file open until the image is disposed. The path
                            ' gets the system's separator: under Mono the native loader does not map "\".
                            Foto_PictureBox.Image = Image.FromFile(fileName.Replace("\"c, IO.Path.DirectorySeparatorChar))
                        Else
                            Foto_PictureBox.Image = ImgNoImage
                            ' A missing file clears the name, which the binding also writes to the
                            ' Foto field.
                            Foto_TextBox.Text = String.Empty
                        End If
                        Sair = True
                    Else
                        Pasta = AddPath(m_Inicial.gsPastaBancoDados, "\")
                        Sair = False
                    End If
                    Conta += 1
                Loop Until Sair Or Conta > 1
            Else
                Foto_PictureBox.Image = ImgNoImage
                Foto_TextBox.Text = String.Empty
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try
    End Sub

    Private Sub SelecDiretorio_Click(sender As Object, eventArgs As EventArgs) Handles SelecDiretorio.Click
        On Error Resume Next
        Dim dlg As New OpenFileDialog()
        Dim Pasta As String
        ' The dialog starts in the photo folder, which is also where the chosen file is copied.
        Pasta = AddPath(m_Inicial.gsPastaTrabalho, "\imgGarc\")
        With dlg
            .Title = My.Resources.ALL_MSG_SELECIONE_ARQUIVO
            .InitialDirectory = Pasta
            .Filter = "Arquivos (*.png;*.jpg;*.bmp)|*.png;*.jpg;*.bmp|Todos Arquivos (*.*)|*.*"
            .FileName = Foto_TextBox.Text
            .ShowReadOnly = False
            ' A name can be typed without the file existing; the folder must exist.
            .CheckFileExists = False
            .CheckPathExists = True
        End With

        ' Show the dialog to the user and wait for response.
        If (dlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            ' The user selected a file.
            Dim fileName As String
            ' fileName contains the path and filename.
            fileName = dlg.FileName

            Dim pos As Integer
            ' Only the part after the last separator is kept in Foto; with no separator pos is -1
            ' and the whole name is kept.
            pos = fileName.LastIndexOf(IO.Path.DirectorySeparatorChar)
            Me.Foto_TextBox.Text = fileName.Substring(pos + 1)
            ' Copies the chosen file into the photo folder under that name, so ApresentaFoto can
            ' find it there.
            TransfereArquivo(fileName, String.Concat(Pasta, Me.Foto_TextBox.Text))
            ' "M" only chooses the placeholder image shown when the file is not found.
            ApresentaFoto(Foto_TextBox.Text, "M")
        End If
    End Sub

End Class
