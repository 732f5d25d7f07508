' Maintains the device register as a Windows form. The device rows are read from an OleDb
' database, joined to the waiter name, and bound both to a grid and to detail controls through one
' BindingSource. The form opens the connection only around each load or save. Edits build up in
' the DataSet until the save button or the close prompt sends inserts, then updates, then deletes.
' After that a refresh reloads everything from the database. Permissions read at load time gate
' the navigator buttons and the close-without-save path.
Imports System.Data.OleDb


Public Class frmCadastroDispositivos

#Region "Declarações"

    ''' <summary>
    ''' Shared connection, opened and closed around each load, save or refresh rather than kept open
    ''' for the form's life.
    ''' </summary>
    Private oCnOleDB As OleDbConnection = Nothing
    ''' <summary>
    ''' Fills the device table and later carries the Insert, Update and Delete commands that
    ''' SalvaDataSet assigns before each Update.
    ''' </summary>
    Private m_DataAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Holds a single table, Tables(0), with the device rows, keyed on id_device once GeraDataSet
    ''' has run.
    ''' </summary>
    Private m_DataSet As New DataSet

    Private mbAddNewItem As Boolean = False
    Private mbEditItem As Boolean = False
    ''' <summary>
    ''' Four flags filled by LerPermissoes: in this form, index 0 gates adding, index 1 modifying
    ''' and index 2 deleting.
    ''' </summary>
    Private maPermissao(3) As Boolean
    Private maDimensaoForm() As Integer = {60, 70, 430, 882} 'recebe os valores lidos no arquivo de configuração

#End Region

#Region "Rotinas de Usuário"

    Private Sub LerPermissoes()
        ' Runs from Form_Load before any data or button state is set up, because AtivaBotoes and
        ' the close prompt read maPermissao.
        Permissao.LerPermissaoCadastro(oCnOleDB, gidNivel, gidPapel, 1180, maPermissao)
    End Sub

#End Region

#Region "   A P O I O    "
    ''' <summary>
    ''' Returns True only when the table holds Modified rows and the modify permission is missing.
    ''' Added or deleted rows alone never make it True, and an error leaves the result False.
    ''' </summary>
    Private Function AlterarNaoPermitido() As Boolean
        On Error Resume Next
        Dim bRetorno As Boolean = False
        If m_DataSet.HasChanges(DataRowState.Modified) Then
            If Not maPermissao(1) Then
                bRetorno = True
            End If
        End If
        Return bRetorno
    End Function
#End Region


#Region "Rotinas Gerais"
    ''' <summary>
    ''' Rebuilds the waiter combo, the device table, the control bindings and the grid, in that
    ''' order. The bindings and the grid need the table that GeraDataSet fills.
    ''' </summary>
    Private Sub CarregaDispositivos()
        Try
            'Construção do combo 
            Dim strSql As String = "SELECT id_garcom, nome FROM Garcons WHERE id_garcom > 0 ORDER BY nome"
            ' This local hides the m_DataAdapter field, so the Dispose below only ends this combo
            ' adapter. The field keeps the one created in GeraDataSet.
            Dim m_DataAdapter As New OleDbDataAdapter(strSql, oCnOleDB)
            Dim dt As New DataTable
            m_DataAdapter.Fill(dt)

            ' With indexSelected 0 the combo starts on the first waiter by name, and the value 1
            ' is ignored.
            CarregaComboBox(dt, "id_garcom", "nome", 1, 0, FlatStyle.System)

            m_DataAdapter.Dispose()
            'Fim combo ----------

            GeraDataSet()
            ' Rebinding the same BindingSource to the new table lets existing control bindings
            ' follow the reloaded rows.
            BindingSource1.DataSource = m_DataSet.Tables(0)
            BindingNavigator1.BindingSource = BindingSource1
            AssociarCamposBindingSource()

            DataGridView1.DataSource = Nothing
            ' The id_device column added by ConfiguraDataGridView is not generated, so it stays unless cleared.
            DataGridView1.Columns.Clear()
            DataGridView1.DataSource = BindingSource1
            ConfiguraDataGridView()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroDispositivos.CarregaDispositivos")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the tables first makes a reload replace the rows instead of merging them into the
    ''' old table. The INNER JOIN leaves out devices whose id_garçom matches no waiter.
    ''' </summary>
    Private Sub GeraDataSet()
        Try
            m_DataSet.Tables.Clear()
            Dim strSql As String

            'Select
            strSql = "SELECT d.id_device, d.ordem, d.descrição, d.id_garçom, g.nome AS garçom, " & _
                "d.bloqueado, d.opcaob1, d.opcaogarçom, d.id_device AS pkaux " & _
                "FROM dispositivos AS d INNER JOIN garcons AS g ON d.id_garçom = g.id_garcom " & _
                "ORDER BY d.ordem"
            m_DataAdapter = New OleDbDataAdapter(strSql, oCnOleDB)
            m_DataAdapter.Fill(m_DataSet)

            With m_DataSet.Tables(0)
                ' The primary key makes a duplicate or empty id_device raise a ConstraintException
                ' when a row is committed, and DataGridView1_DataError handles that case.
                .PrimaryKey = New DataColumn() {.Columns("id_device")}
                .Columns("bloqueado").DefaultValue = False
                .Columns("opcaogarçom").DefaultValue = 0
                ' Mono cannot show an empty (DBNull) flag in Gerente_CheckBox when the new row becomes current.
                .Columns("opcaob1").DefaultValue = False
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroDispositivos.GeraDataset")
        End Try
    End Sub

    ''' <summary>
    ''' Sets SelectedIndex when indexSelected is 0 or more, otherwise SelectedValue. The DataSource
    ''' is set after ValueMember and DisplayMember, so the first item already shows the name.
    ''' </summary>
    Private Sub CarregaComboBox(ByRef dt As DataTable, valormember As String, displaymember As String, _
                                valorSelected As Object, Optional indexSelected As Integer = -1, _
                                Optional flatStilo As Windows.Forms.FlatStyle = FlatStyle.System)

        With ComboBox1
            .FlatStyle = flatStilo
            .ValueMember = valormember
            .DisplayMember = displaymember
            .DataSource = dt
            If indexSelected > -1 Then
                .SelectedIndex = indexSelected
            Else
                .SelectedValue = valorSelected
            End If
        End With
    End Sub

    Private Sub ConfiguraDataGridView()
        ' Resume Next lets the remaining columns be set up even if one named column is missing or
        ' a property assignment fails.
        On Error Resume Next
        With DataGridView1
            .Columns("ordem").Width = 50
            .Columns("ordem").ValueType = GetType(Integer)
            .Columns("descrição").Width = 250
            .Columns("descrição").HeaderText = My.Resources.ALL_TIT_DESCRICAO.ToLower
            .Columns("garçom").Width = 240
            .Columns("garçom").ReadOnly = True
            .Columns("garçom").HeaderText = My.Resources.F10_TIT_COL_GARCOM
            .Columns("bloqueado").Width = 70
            .Columns("bloqueado").HeaderText = My.Resources.F10_TIT_COL_BLOQUEADO
            .Columns("opcaob1").Width = 70
            .Columns("opcaob1").HeaderText = "Gerente"
            ' Only the user with id 1, role 1 and level 0 may edit the manager flag in the grid.
            ' Gerente_CheckBox uses the same test in the Shown handler.
            .Columns("opcaob1").ReadOnly = Not (gidUsuario = 1 AndAlso gidPapel = 1 AndAlso gidNivel = 0)
            .Columns("opcaogarçom").Width = 65
            .Columns("opcaogarçom").ReadOnly = True
            .Columns("opcaogarçom").HeaderText = My.Resources.F10_TIT_COL_OPCAOGARCOM

            .Columns("id_garçom").Visible = False
            .Columns("pkaux").Visible = False
            ' The generated id column is swapped for a text column limited to 8 characters,
            ' matching the 8-character VarChar parameter used when saving. DisplayIndex 0 keeps it
            ' first.
            .Columns.Remove("id_device")
            Dim col As New DataGridViewTextBoxColumn
            With col
                .DisplayIndex = 0
                .MaxInputLength = 8
                .Width = 80
                .DataPropertyName = "id_device"
                .HeaderText = My.Resources.F10_TIT_COL_ID_DISPOS
            End With
            .Columns.Add(col)
        End With
    End Sub


#End Region

#Region "Rotinas do componente Formulário"

    Private Sub Formulario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Dispositivo_ico
        ' Reads the saved size and position into maDimensaoForm. The form is then forced out of
        ' the maximized state so it opens at normal size.
        LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)
        If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal

        ' If the connection cannot be opened the handler returns, so permissions stay all False
        ' and no data is loaded.
        If AbreConexaoBancoDados(oCnOleDB, True, Nothing) Then
            Try
                LerPermissoes()
                CarregaDispositivos()
                AtivaBotoes(False)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "CadastroDispositos.Load")
            Finally
                ' The connection is closed after loading. Refresh and save each reopen it for
                ' their own work.
                oCnOleDB.Close()
            End Try
        Else
            Return
        End If

    End Sub

    Private Sub frmCadastroDispositivos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If gbLiberarWidthForm Then
            ' A size of 0,0 removes the limit. Otherwise the form cannot grow beyond 882 by 800
            ' pixels.
            Me.MaximumSize = New Size(0, 0)
        Else
            Me.MaximumSize = New Size(882, 800)
        End If

        Gerente_CheckBox.Enabled = (gidUsuario = 1 AndAlso gidPapel = 1 AndAlso gidNivel = 0)

    End Sub


    Private Sub Formulario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Resume Next keeps a failure in the save path from throwing out of the closing event.
        On Error Resume Next
        e.Cancel = False
        ' Commits the record being edited first, so its pending edit counts in HasChanges.
        BindingSource1.EndEdit()
        If m_DataSet.HasChanges Then
            ' Without edit permission, modifications are cancelled and the form closes without
            ' asking.
            If AlterarNaoPermitido() Then
                BindingSource1.CancelEdit()
            Else
                Select Case MessageBox.Show( _
                    My.Resources.ALL_MSG_DESEJA_SALVAR, _
                    My.Resources.ALL_TIT_SALVA_ALTERACAO, _
                    MessageBoxButtons.YesNoCancel, _
                    MessageBoxIcon.Question, _
                    MessageBoxDefaultButton.Button1 _
                    )
                    Case Windows.Forms.DialogResult.Yes
                        BindingNavigatorSaveItem_Click(BindingNavigatorSaveItem, New System.EventArgs())
                        ' The form stays open when changes remain after the save attempt, for
                        ' example when DadosOK rejected the data.
                        If m_DataSet.HasChanges Then e.Cancel = True
                    Case Windows.Forms.DialogResult.No

                    ' Cancel, or closing the message box, keeps the form open. No closes it and
                    ' discards the changes.
                    Case Else
                        e.Cancel = True
                End Select
            End If
        End If

    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Saves the form's size and position before the grid, the DataSet and the connection are
        ' disposed.
        SalvaConfigForm(Me, maDimensaoForm, Nothing)
        DataGridView1.Dispose()
        m_DataSet.Dispose()
        oCnOleDB.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' F1 takes the same path as the Help button.
        BindingNavigatorHelp.PerformClick()
    End Sub

#End Region

#Region "DataGridView1"


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        'muda o status para alterando
        mbEditItem = True
    End Sub

    ''' <summary>
    ''' Shows the duplicate-or-empty-id message only for errors raised while a cell value is
    ''' committed. Suppressing ConstraintException stops the grid from throwing it, so typing an id
    ''' that already exists leaves the user in the grid.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        If e.Exception IsNot Nothing _
        AndAlso e.Context = DataGridViewDataErrorContexts.Commit Then
            MessageBox.Show(My.Resources.F10_MSG_ERROR_ID_DUPL_OU_NULO)
        End If
        If TypeOf e.Exception Is ConstraintException Then
            e.ThrowException = False
        End If
    End Sub

#End Region

#Region "BindingSource"


    ''' <summary>
    ''' Runs on every load. On a reload the controls already hold these bindings, and adding the
    ''' same property again throws. The empty Catch then skips the rest and keeps the first
    ''' bindings, which still follow BindingSource1.
    ''' </summary>
    Private Sub AssociarCamposBindingSource()
        Try
            id_device.DataBindings.Add(New Binding("Text", BindingSource1, "id_device", True))
            ordem.DataBindings.Add(New Binding("Text", BindingSource1, "ordem", True))
            descrição.DataBindings.Add(New Binding("Text", BindingSource1, "descrição", True))
            ComboBox1.DataBindings.Add(New Binding("SelectedValue", BindingSource1, "id_garçom", True))
            opcaogarçom.DataBindings.Add(New Binding("Text", BindingSource1, "opcaogarçom", True))
            Bloqueado_CheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, "bloqueado", True))
            Gerente_CheckBox.DataBindings.Add(New Binding("Checked", BindingSource1, "opcaob1", True))
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " ToolStrip"

#Region "Novo - Salva - Cancela - Exclui"

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        'Sugere a próxima ordem
        Dim intOrdem As Integer = 1
        Try
            ' Suggests the last row's ordem plus one, read before AddNew adds the new row. Rows
            ' load sorted by ordem, so a last ordem of 5 gives 6. An empty table gives an index of
            ' -1, which throws, and the Catch falls back to 1.
            intOrdem = CInt(m_DataSet.Tables(0).Rows(BindingSource1.Count - 1).Item("ordem")) + 1
        Catch ex As Exception
            intOrdem = 1
        End Try
        'Prepara inclusão
        mbAddNewItem = True 'informa que haverá inclusão
        AtivaBotoes(True)
        BindingSource1.AddNew()
        ' Mono's BindingSource.AddNew leaves Position where it was; .NET moves it to the new row.
        BindingSource1.Position = BindingSource1.Count - 1
        ' Written after Position moves, so the binding puts the suggested order into the new row,
        ' not the previous one.
        ordem.Text = intOrdem.ToString
        id_device.Focus()

    End Sub

    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click
        ' DadosOK checks only the detail controls, so it checks only the current record.
        If DadosOK() Then
            Me.Validate()
            Try
                DataGridView1.EndEdit()
                Oper_Diversas.GravaVinculos(BindingSource1)
                ' EndEdit moves the current edit into the DataTable so SalvaDataSet sees it as a
                ' change.
                BindingSource1.EndEdit()
                SalvaDataSet()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "CadastroDispositivos.BindingNavigatorSaveItem")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each failed check throws to reach one message box naming the first missing item, and the
    ''' result stays False. Order is checked with IsNumeric, so text such as "abc" is rejected. A
    ''' waiter value of 0 counts as no selection.
    ''' </summary>
    Private Function DadosOK() As Boolean
        Dim bRetorno As Boolean = False
        Try
            If id_device.Text.Trim.Length = 0 Then
                Throw New Exception(My.Resources.F10_MSG_INFOR_ID_DISP)
            End If
            If Not IsNumeric(ordem.Text) Then
                Throw New Exception(My.Resources.F10_MSG_INFOR_NUM_ORDEM)
            End If
            If descrição.Text.Trim.Length = 0 Then
                Throw New Exception(My.Resources.F10_MSG_INFOR_DESCR)
            End If
            If ComboBox1.SelectedIndex = -1 OrElse _
                CInt(ComboBox1.SelectedValue) = 0 Then
                Throw New Exception(My.Resources.F10_MSG_SELEC_GARCOM)
            End If

            bRetorno = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Resources.ALL_TIT_DADO_INVALIDO)
        End Try
        Return bRetorno
    End Function

    Private Sub CancelaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorCancela.Click
        Try
            DataGridView1.CancelEdit()
            BindingSource1.CancelEdit()
            ' With False, AtivaBotoes also clears the add and edit flags.
            AtivaBotoes(False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        On Error Resume Next
        If BindingSource1.Count > 0 Then
            ' The id is read before the row is removed so the confirmation message can show it.
            Dim strPK As String = CType(BindingSource1.Current, DataRowView).Item("id_device").ToString
            If m_Inicial.MensagemExclusao(strPK) = System.Windows.Forms.DialogResult.Yes Then
                BindingSource1.RemoveCurrent()
                ' Deletion is saved at once, so the deleted row goes to the database together with
                ' any other pending changes.
                SalvaDataSet()
            End If

        End If
    End Sub

    Private Sub RefrescaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorRefresca.Click
        ' Opened here because Load and SalvaDataSet close the connection when they finish.
        oCnOleDB.Open()
        CarregaDispositivos()
        oCnOleDB.Close()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
        If System.IO.File.Exists(m_Inicial.gsHelpFile) Then
            Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Cadastro_de_Dispositivos)
        Else
            MessageBox.Show("Help file not found:" & vbCrLf & m_Inicial.gsHelpFile, "Help file", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub SairToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
        Me.Close()
    End Sub

#End Region

#End Region

#Region "Garçom"

    ''' <summary>
    ''' Text that is not a number is replaced with "0", which fires this handler again with 0. A
    ''' value of 0 selects the first option and any other value the second, so "2" selects option 1.
    ''' Changing radio 0 writes back "0" or "1" through its CheckedChanged handler.
    ''' </summary>
    Private Sub opcaogarçom_TextChanged(sender As System.Object, e As System.EventArgs) Handles opcaogarçom.TextChanged
        Dim intOpcao As Integer = 0
        Try
            intOpcao = CInt(opcaogarçom.Text)
        Catch ex As Exception
            opcaogarçom.Text = intOpcao.ToString
        End Try
        Select Case intOpcao
            Case 0
                OpcaoGarçom0_RadioButton.Checked = True
                OpcaoGarçom1_RadioButton.Checked = False
            Case Else
                OpcaoGarçom0_RadioButton.Checked = False
                OpcaoGarçom1_RadioButton.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Only radio 0 is handled. Checking radio 1 unchecks radio 0, which also lands here and writes
    ''' "1" into the bound text box.
    ''' </summary>
    Private Sub OpcaoGarcom0_RadioButton_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OpcaoGarçom0_RadioButton.CheckedChanged
        With OpcaoGarçom0_RadioButton
            If .Checked Then
                .Tag = 0
                opcaogarçom.Text = "0"
            Else
                .Tag = 1
                opcaogarçom.Text = "1"
            End If
        End With

    End Sub


#End Region


    ''' <summary>
    ''' Saves added rows first, then modified ones, then deleted ones, each from its own GetChanges
    ''' copy using the shared command. AcceptChanges runs only when all three succeed. The Finally
    ''' block always closes the connection and then clicks refresh, which reloads from the database.
    ''' After a failed save, the rows left unsaved are therefore replaced by the stored data.
    ''' </summary>
    Private Sub SalvaDataSet()
        If m_DataSet.HasChanges Then
            Try
                oCnOleDB.Open()

                Dim myCmd As OleDbCommand = oCnOleDB.CreateCommand

                myCmd.CommandType = CommandType.Text

                If m_DataSet.HasChanges(DataRowState.Added) Then
                    Dim tmpDataSet As New DataSet
                    tmpDataSet = m_DataSet.GetChanges(DataRowState.Added)

                    myCmd.CommandText = stringSql(0)
                    CriarParametros(myCmd, 0)
                    m_DataAdapter.InsertCommand = myCmd
                    m_DataAdapter.Update(tmpDataSet)

                    tmpDataSet.Dispose()

                End If

                If m_DataSet.HasChanges(DataRowState.Modified) Then
                    Dim tmpDataSet As New DataSet
                    tmpDataSet = m_DataSet.GetChanges(DataRowState.Modified)
                    ' The joined waiter name is not a column of dispositivos, so it is dropped
                    ' from the copy before the update.
                    tmpDataSet.Tables(0).Columns.Remove("garçom")

                    myCmd.CommandText = stringSql(1)
                    CriarParametros(myCmd, 1)
                    m_DataAdapter.UpdateCommand = myCmd
                    m_DataAdapter.Update(tmpDataSet)

                    tmpDataSet.Dispose()

                End If

                If m_DataSet.HasChanges(DataRowState.Deleted) Then
                    Dim tmpDataSet As New DataSet
                    tmpDataSet = m_DataSet.GetChanges(DataRowState.Deleted)

                    myCmd.CommandText = stringSql(2)
                    CriarParametros(myCmd, 2)
                    m_DataAdapter.DeleteCommand = myCmd
                    m_DataAdapter.Update(tmpDataSet)

                    tmpDataSet.Dispose()

                End If

                m_DataSet.AcceptChanges()
                myCmd.Dispose()
                AtivaBotoes(False)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "CadastroDispositivos.SalvaDataSet")

            Finally
                oCnOleDB.Close()
                BindingNavigatorRefresca.PerformClick()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns INSERT for 0, UPDATE for 1 and DELETE for 2, and an empty string for any other
    ''' value. New rows always get controle 0.
    ''' </summary>
    Private Function stringSql(ByVal tipo As Integer) As String
        Dim comando As String = String.Empty
        Select Case tipo
            Case 0 'Inclusão
                comando = "INSERT INTO dispositivos (id_device, ordem, descrição, id_garçom, bloqueado, opcaogarçom, opcaob1, controle) " & _
                        "VALUES (@id_device, @ordem, @descrição, @id_garçom, @bloqueado, @opcaogarçom, @opcaob1, 0)"
            Case 1 'Atualização
                comando = "UPDATE dispositivos SET id_device=@id_device, ordem=@ordem, descrição=@descrição, " & _
                        "id_garçom=@id_garçom, bloqueado=@bloqueado, opcaogarçom=@opcaogarçom, opcaob1=@opcaob1 " & _
                        "WHERE id_device=@pkaux"
            Case 2
                comando = "DELETE FROM dispositivos WHERE id_device=@pkaux"
        End Select
        Return comando

    End Function

    ''' <summary>
    ''' OleDb binds parameters by position, not by name. The order of the Add calls must follow the
    ''' order of the placeholders in stringSql, with pkaux last for UPDATE. Parameters are cleared
    ''' first because one command object is reused for all three statements.
    ''' </summary>
    Private Sub CriarParametros(ByRef cmd As OleDbCommand, ByVal opcao As Integer)
        Try
            cmd.Parameters.Clear()
            If opcao = 0 OrElse opcao = 1 Then
                cmd.Parameters.Add("@id_device", OleDbType.VarChar, 8, "id_device")
                cmd.Parameters.Add("@ordem", OleDbType.SmallInt, 2, "ordem")
                cmd.Parameters.Add("@descrição", OleDbType.VarChar, 40, "descrição")
                cmd.Parameters.Add("@id_garçom", OleDbType.Integer, 4, "id_garçom")
                cmd.Parameters.Add("@bloqueado", OleDbType.Boolean, 1, "bloqueado")
                cmd.Parameters.Add("@opcaogarçom", OleDbType.SmallInt, 2, "opcaogarçom")
                cmd.Parameters.Add("@opcaob1", OleDbType.Boolean, 1, "opcaob1")
            End If
            If opcao = 1 OrElse opcao = 2 Then
                cmd.Parameters.Add("@pkaux", OleDbType.VarChar, 8, "pkaux")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Cria Parametros")
        End Try

    End Sub

    ''' <summary>
    ''' A button keeps its current Enabled state only when its permission is granted: add needs
    ''' index 0, delete index 2, and save index 0 or 1. Nothing here sets Enabled to True. The add
    ''' and edit flags are reset only when bval is False.
    ''' </summary>
    Private Sub AtivaBotoes(ByVal bval As Boolean)
        BindingNavigatorAddNewItem.Enabled = BindingNavigatorAddNewItem.Enabled AndAlso maPermissao(0)
        BindingNavigatorDeleteItem.Enabled = BindingNavigatorDeleteItem.Enabled AndAlso maPermissao(2)
        BindingNavigatorSaveItem.Enabled = BindingNavigatorSaveItem.Enabled _
            AndAlso (maPermissao(0) OrElse maPermissao(1)) 'habilitado conforme as permissões

        If bval = False Then
            mbAddNewItem = bval
            mbEditItem = bval
        End If
    End Sub

End Class
