Public Class frmCadastroGrupos

    Private Const kNomeTabela As String = "grupos"          'nome do Recordset 
    Private Const kCampoPrmKey As String = "id_grupo"

    Private Const kCampoAux As String = "pkAux"
    ''' <summary>
    ''' Passed to SalvaDados.SalvaDataSet on every save. kCampoAux must match the alias in the
    ''' SELECT and the column hidden in ConfiguraDataGridView.
    ''' </summary>
    Private oPrmKeyAux() As Object = New Object() {kCampoAux}

    'variaveis internas de trabalho
    Private oCnOleDB As System.Data.OleDb.OleDbConnection = Nothing
    Private m_DataAdapter As System.Data.OleDb.OleDbDataAdapter
    Private m_DataSet As New DataSet
    Private mbAddNewItem As Boolean = False               'indica que o botão AddNew_Item foi clicado
    Private mbEditItem As Boolean = False                 'indica que algum dado do registro está sendo editado
    Private maDimensaoForm() As Integer = {50, 50, 300, 600} 'controle de redimensionamento do form
    ''' <summary>
    ''' Three flags read by index: (0) allows adding, (1) allows editing Modified rows, (2) allows
    ''' deleting.
    ''' </summary>
    Private maPermissao(2) As Boolean

    'indices das colunas do DataGridView
    Public Enum IndexCol
        ''' <summary>
        ''' These indices follow the column order of the SELECT in Formulario_Load: pkAux, Id_Grupo,
        ''' Grupo, Icone_Grupo, Aliquota. Reordering the query shifts every column used below.
        ''' </summary>
        pkaux = 0
        id_grupo = 1
        grupo = 2
        icone = 3
        aliquota = 4
    End Enum

    Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sSQL As String

        Me.Icon = My.Resources.Resources.Grupos_ico

        Call LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)
        ' MaximizeBox is off, so a saved Maximized state would leave the user no way to restore
        ' the window.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        If AbreConexaoBancoDados(oCnOleDB, True, Nothing) Then
            Try
                'usada no DataGridView que deverá ocultar a coluna PkAux
                sSQL = String.Format("SELECT Id_Grupo AS {0}, Id_Grupo, Grupo, Icone_Grupo, Aliquota FROM {1} ORDER BY {2}", kCampoAux, kNomeTabela, kCampoPrmKey)

                'a instrução OleDbCommand deve ser utilizado se não tiver OleDbCommandBuilder
                m_DataAdapter = New System.Data.OleDb.OleDbDataAdapter(sSQL, oCnOleDB)

                'cria a tabela no Dataset e inclui a Chave Primária
                m_DataAdapter.Fill(m_DataSet)
                With m_DataSet.Tables(0)
                    ' With this key, a duplicate id_grupo raises a ConstraintException, which the
                    ' grid handles in DataGridView1_DataError.
                    .PrimaryKey = New DataColumn() {.Columns.Item(kCampoPrmKey)}
                End With

                BindingSource1.DataSource = m_DataSet.Tables(0)
                BindingNavigator1.BindingSource = BindingSource1
                DataGridView1.DataSource = BindingSource1

                'le as permissões
                Call LerPermissoes()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                'fecha a conexão com o banco de dados
                oCnOleDB.Close()
            End Try
        End If
    End Sub

    Private Sub Formulario_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        'incluído em 23/05/16
        BindingNavigatorDeleteItem.Visible = (gidNivel < 2)
        BindingNavigatorPrint.Visible = False

        Call ConfiguraDataGridView()
        Call AtivaBotoes(False)
    End Sub

    Private Sub Formulario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next

        'VALORES QUE ACOMPANHAM O ENUM DialogResult
        'Nothing     0   não retorna valor do botão
        'OK          1
        'Cancel      2
        'Abort       3
        'Retry       4
        'Ignore      5   
        'Yes         6
        'No          7

        Dim Response As Integer

        ' On Error Resume Next leaves e.Cancel False after any error, so an exception here never
        ' blocks closing.
        e.Cancel = False
        ' Ends the pending cell edit first, so that HasChanges counts it.
        Call BindingSource1.EndEdit() 'confirma qualquer alteração
        If m_DataSet.HasChanges Then
            ' Without edit permission, the form closes without asking and the modified rows are
            ' lost.
            If AlterarNaoPermitido() Then
                Exit Sub
            End If
            Response = MessageBox.Show(My.Resources.ALL_MSG_DESEJA_SALVAR, My.Resources.ALL_TIT_SALVA_ALTERACAO, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Select Case Response
                Case Windows.Forms.DialogResult.Yes
                    ' If the save fails, SalvaDataSet shows the error and reloads, and the form
                    ' still closes.
                    Call BindingNavigatorSaveItem_Click(BindingNavigatorSaveItem, New System.EventArgs)
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call SalvaConfigForm(Me, maDimensaoForm, Nothing)
        oCnOleDB.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        BindingNavigatorHelp.PerformClick()
    End Sub

    Private Sub LerPermissoes()

        LerPermissaoCadastro(oCnOleDB, gidNivel, gidPapel, 1140, maPermissao)

    End Sub

    Private Function AlterarNaoPermitido() As Boolean
        'Não permite alterar qdo não tem permissão
        'suprime msg padrão de erro
        On Error Resume Next

        AlterarNaoPermitido = False
        ' Only Modified rows are checked here. Added and deleted rows do not trigger this.
        If m_DataSet.HasChanges(DataRowState.Modified) AndAlso Not maPermissao(1) Then
            AlterarNaoPermitido = True
        End If
    End Function

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        mbAddNewItem = True    'indica que um novo item será incluído
        AtivaBotoes(True)
        ' After AddNew the new row is current, so Position gives its grid row for the generated
        ' key.
        BindingSource1.AddNew()
        ' Mono's BindingSource.AddNew leaves Position where it was; .NET moves it to the new row.
        BindingSource1.Position = BindingSource1.Count - 1
        'coloca o cursor na segunda coluna
        DataGridView1.Columns(IndexCol.id_grupo).ReadOnly = False
        'gerar automaticamente a chave
        DataGridView1.Rows(BindingSource1.Position).Cells(IndexCol.id_grupo).Value = ProximoCodigo(oCnOleDB, kNomeTabela, kCampoPrmKey)
        'força o clique da primeira coluna que não chama o evento
        DataGridView1.Focus()
        'coloca o cursor na terceira coluna
        My.Computer.Keyboard.SendKeys("{TAB}", True)
    End Sub

    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click
        Try
            Me.Validate()
            Call BindingSource1.EndEdit()
            Call DataGridView1.EndEdit()
            Call SalvaDataSet()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroGrupos.SaveItem")
        Finally
            ' Done in Finally, so the key column is locked again even when the save throws.
            DataGridView1.Columns(IndexCol.id_grupo).ReadOnly = True
        End Try
    End Sub

    Private Sub BindingNavigatorCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorCancela.Click
        'cancela ajustando o dataset com a fonte de dados
        m_DataSet.RejectChanges()
        BindingSource1.CancelEdit()
        DataGridView1.CancelEdit()
        Call AtivaBotoes(False)
        'desmarcar qualquer celula
        DataGridView1.ClearSelection()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        'ocorre qdo for clicado, reconhecido e executado o botão folder delete

        Dim sGrupo As String

        Try
            If BindingSource1.Count > 0 Then
                sGrupo = DataGridView1.Rows(Me.BindingSource1.Position).Cells(IndexCol.grupo).Value.ToString
                If MensagemExclusao(sGrupo) = Windows.Forms.DialogResult.Yes Then
                    ' A delete is saved to the database at once, not on the next Save.
                    Call BindingSource1.RemoveCurrent()
                    Call SalvaDataSet()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroGrupos.DeleteItem")
        End Try
    End Sub

    Private Sub BindingNavigatorRefresca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorRefresca.Click
        'ocorre qdo for clicado, reconhecido e executado o botão folder refresh

        Try
            ' Unsaved edits are dropped without asking before the table is filled again from the
            ' database.
            m_DataSet.AcceptChanges()
            m_DataSet.Clear()
            m_DataAdapter.Fill(m_DataSet)
            DataGridView1.Refresh()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroGrupos.Refresca")
        End Try
    End Sub

    Private Sub BindingNavigatorHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Cadastro_de_Grupos)
    End Sub

    Private Sub BindingNavigatorSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
        Me.Close()
    End Sub

    Private Sub SalvaDataSet()
        'salva o DataSet
        If m_DataSet.HasChanges Then
            Try
                ' The connection stays closed between operations. It is opened only for this save
                ' and closed in Finally.
                oCnOleDB.Open()
                Call SalvaDados.SalvaDataSet(oCnOleDB, m_DataSet, kNomeTabela, Nothing, Nothing, oPrmKeyAux)
                ' An added row keeps pkAux empty, so its later edit or delete matched no record: reread.
                BindingNavigatorRefresca.PerformClick()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmCadastroGrupos.SalvaDataSet")
                'cancela ajustando o dataset com a fonte de dados
                BindingNavigatorRefresca.PerformClick()
            Finally
                oCnOleDB.Close()
            End Try

            'Prepara para atualizar o DataGridView1 com as novas alterações
            DataGridView1.Refresh()
            'Desativa toolstripbuttons de add,del,sav
            Call AtivaBotoes(False)
        End If
    End Sub

    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        mbEditItem = True
        AtivaBotoes(True)
    End Sub

    Private Sub DataGridView1_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        ' Entering a row counts as editing even with no change, so just moving between rows
        ' enables the buttons.
        mbEditItem = True
        AtivaBotoes(True)
    End Sub

    Private Sub DataGridView1_UserDeletingRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles DataGridView1.UserDeletingRow
        ' The grid's own delete is cancelled and sent through the toolbar delete, which asks for
        ' confirmation and saves at once.
        e.Cancel = True
        BindingNavigatorDeleteItem.PerformClick()
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        'apresenta msg qdo houver erro de tipo de dados, duplicidade de chave primária, etc
        If e.Exception IsNot Nothing AndAlso _
            e.Context = DataGridViewDataErrorContexts.Commit Then
            MessageBox.Show(My.Resources.F10_MSG_ERROR_ID_DUPL_OU_NULO)
        End If
        If TypeOf (e.Exception) Is ConstraintException Then
            e.ThrowException = False
        End If
    End Sub

    Private Sub ConfiguraDataGridView()
        ' If a column is missing, each statement is skipped instead of aborting.
        On Error Resume Next  'evita erro se o DataGridView estiver vazio

        With DataGridView1
            .Columns(kCampoAux).Visible = False 'Ocultar

            .Columns(IndexCol.id_grupo).Width = 65
            .Columns(IndexCol.id_grupo).HeaderText = "id"

            .Columns(IndexCol.grupo).Width = 300
            .Columns(IndexCol.grupo).HeaderText = Oper_String.FirstCharToLower(My.Resources.ALL_TIT_GRUPO)

            .Columns(IndexCol.icone).Width = 160
            .Columns(IndexCol.icone).HeaderText = My.Resources.F12_TIT_COL_DATAGRID_ICONE

            .Columns(IndexCol.aliquota).Width = 70
        End With
    End Sub

    Private Sub AtivaBotoes(ByVal bval As Boolean)
        'onde escreve bval poderia ser simplesmente set.Enabled = bval

        BindingNavigatorAddNewItem.Enabled = Not bval
        BindingNavigatorDeleteItem.Enabled = bval
        BindingNavigatorSaveItem.Enabled = bval
        BindingNavigatorCancela.Enabled = bval

        ' Each button needs both the state and its permission. Save needs add permission for a
        ' new row or edit permission for an edited one; the delete button saves its deletion itself.
        BindingNavigatorAddNewItem.Enabled = (BindingNavigatorAddNewItem.Enabled And maPermissao(0))
        BindingNavigatorDeleteItem.Enabled = (BindingNavigatorDeleteItem.Enabled And maPermissao(2))
        BindingNavigatorSaveItem.Enabled = (BindingNavigatorSaveItem.Enabled And _
            ((maPermissao(0) And mbAddNewItem) Or (maPermissao(1) And mbEditItem)))

        ' The flags are reset only when the buttons are switched off, e.g. after a save or a
        ' cancel.
        If Not bval Then
            'reinicializa variaveis de trabalho
            mbAddNewItem = bval
            mbEditItem = bval
        End If
    End Sub
End Class
