''' <summary>
''' Lets a user view and change, per role, which activity permissions are allowed, using a tree
''' backed by the Permissao_Atividade table. On load, CarregaTreeView reads the roles, the stored
''' permission rows and the active permission texts. It builds one top-level node per role, with a
''' child per permission whose Checked flag holds the allowed state. Right-clicking a permission
''' node flips that flag and its image. SalvaDados later walks the tree back into m_DataSet, which
''' keeps the loaded rows keyed on role and permission, and sends inserts and updates through
''' m_DataAdapter. Loading and saving share the oCnOleDB connection, which is closed after each and
''' disposed when the form closes.
''' </summary>
Public Class frmPermissaoAtividade

#Region "Atributos"
    ''' <summary>
    ''' Image keys assigned to tree nodes: open/closed for role nodes, and checked/unchecked pairs
    ''' for permission nodes in a plain, a cor1 and a cor2 variant.
    ''' </summary>
    Private Const kImageAberto As String = "open"
    Private Const kImageFechado As String = "closed"
    Private Const kImageMarcado As String = "marcado"
    Private Const kImageDesMarcado As String = "desmarcado"
    Private Const kImageMarcadocor1 As String = "marcadocor1"
    Private Const kImageDesmarcadocor1 As String = "desmarcadocor1"
    Private Const kImageMarcadocor2 As String = "marcadocor2"
    Private Const kImageDesMarcadocor2 As String = "desmarcadocor2"

    ''' <summary>
    ''' Shared by the load query and by every statement GeraStrSql builds.
    ''' </summary>
    Private Const kTabela As String = "Permissao_Atividade"

    Private oCnOleDB As OleDb.OleDbConnection
    Private m_DataAdapter As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Tables(0) holds the permission rows as loaded; SalvaDados compares the tree against it and
    ''' sends only the rows it marks as changed.
    ''' </summary>
    Private m_DataSet As New DataSet

    ''' <summary>
    ''' Default height, replaced on load by the saved value and compared on close to decide whether
    ''' to persist the current height.
    ''' </summary>
    Private miMeHeight As Integer = 454
#End Region 'Atributos

#Region "Formulário"
    Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Carrega os parâmetros do Formulário
        Me.Icon = My.Resources.Login_ico
        ' Reads the saved height under the "Formularios" section, keyed by form name plus
        ' ".Height", falling back to the current value; the result also updates miMeHeight for the
        ' comparison on close.
        miMeHeight = AppConfigTrab.LerAppConfig("Formularios", Me.Name & ".Height", miMeHeight.ToString, True, "")
        Me.Height = miMeHeight

        ' Returns the form to normal state so the loaded height and the centering take effect.
        If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal
        Call Oper_Diversas.CentraFormulario(Me, MDIParent1)

        Call CarregaTreeView()
    End Sub

    Private Sub frmPermissao_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Saving is enabled only when gidNivel is zero; otherwise nodes can still be toggled, but
        ' nothing is written.
        Salvar_Button.Enabled = (gidNivel = 0)
    End Sub


    Private Sub frmPermissao_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Writes the height back only when the user changed it during this session.
        If Me.Height <> miMeHeight Then AppConfigTrab.SalvaAppConfig("Formularios", Me.Name & ".Height", Me.Height.ToString, True, "")

        ' Libera as variáveis
        oCnOleDB.Dispose()
    End Sub
    Private Sub frmPermissao_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
            ' Width is pinned to 547 on every resize and height is kept at 360 or more; the tree
            ' follows the form height, leaving 70 pixels below it.
            Me.Width = 547
            If Me.Height < 360 Then Me.Height = 360

            TreeView1.Height = Me.Height - 70
        End If
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Permissao_Atividade)
    End Sub

    Private Sub Salvar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salvar_Button.Click
        Call SalvaDados()
    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        Me.Close()
    End Sub
#End Region 'Formulário

#Region "Salva Dados"
    Private Sub SalvaDados()
        ' Key values for Rows.Find, in the same order as the primary key (Id_Papel, then
        ' Id_Permissao).
        Dim IKBValues(1) As Object
        Dim Row As DataRow

		Try
			Dim oTbPermissoes As DataTable = m_DataSet.Tables(0)
            Dim PK(1) As DataColumn
            PK(0) = oTbPermissoes.Columns("Id_Papel")
            PK(1) = oTbPermissoes.Columns("Id_Permissao")
            ' Rows.Find throws without a primary key; this repeats the key set during loading.
            oTbPermissoes.PrimaryKey = PK

            Dim i As Integer = 0
            ' Only role nodes have children (the root and roles with nivel 0 have none), so each
            ' permission node yields exactly one lookup.
            For Each tN As TreeNode In TreeView1.Nodes
                For Each tChildN As TreeNode In tN.Nodes
                    IKBValues(0) = tN.Tag
                    IKBValues(1) = tChildN.Tag

                    ' DataTable column lookups are case-insensitive here, so "id_papel" and
                    ' "Id_Papel" reach the same column.
                    Row = oTbPermissoes.Rows.Find(IKBValues)

                    If Not (Row Is Nothing) Then
                        Row("permitido") = tChildN.Checked
                    Else
                        ' A permission shown without a stored row becomes an Added row; e.g. role
                        ' 3 with permission 105 left checked adds (3, 105, True), which later goes
                        ' out as an INSERT.
                        Row = oTbPermissoes.NewRow
                        Row("id_papel") = tN.Tag
                        Row("id_permissao") = tChildN.Tag
                        Row("permitido") = tChildN.Checked
                        oTbPermissoes.Rows.Add(Row)
                    End If
                Next
            Next
		Catch  ex As Exception
            ' The message is shown, but execution continues to the save step with whatever rows
            ' were already changed.
            MessageBox.Show(ex.Message)
		End Try

		'Verifica se houve modificações nos dados bufferizados
		If m_DataSet.HasChanges Then
            Try
                'Abre a conexao com o banco de dados
                oCnOleDB.Open()

                ' One command object serves every change kind; its text and parameters are set
                ' just before each Update call.
                Dim cmdOleDB As OleDb.OleDbCommand = oCnOleDB.CreateCommand
                cmdOleDB.CommandType = CommandType.Text

                'Retorna a alterações que nao foram commitadas com o banco de dados
                If m_DataSet.HasChanges(DataRowState.Added) Then
                    Dim oTDS As New DataSet
                    ' GetChanges returns a copy holding only rows in that state, so this Update
                    ' runs only the INSERT text.
                    oTDS = m_DataSet.GetChanges(DataRowState.Added)

                    'Gera a instrução sql de inserção de novos dados a tabela no banco de dados
                    cmdOleDB.CommandText = GeraStrSql(0)
                    AdicionarParametros(cmdOleDB)

                    m_DataAdapter.InsertCommand = cmdOleDB
                    m_DataAdapter.Update(oTDS)

                    oTDS.Dispose()
                End If

                ' Rows whose permitido was assigned in the tree walk end up here and are sent with
                ' the UPDATE text.
                If m_DataSet.HasChanges(DataRowState.Modified) Then
                    Dim oTDS As New DataSet
                    oTDS = m_DataSet.GetChanges(DataRowState.Modified)

                    'Gera a instrução sql de atualização de novos dados a tabela no banco de dados
                    cmdOleDB.CommandText = GeraStrSql(1)
                    AdicionarParametros(cmdOleDB)

                    m_DataAdapter.UpdateCommand = cmdOleDB
                    m_DataAdapter.Update(oTDS)

                    oTDS.Dispose()
                End If

                If m_DataSet.HasChanges(DataRowState.Deleted) Then
                    Dim oTDS As New DataSet
                    oTDS = m_DataSet.GetChanges(DataRowState.Deleted)

                    'Gera a instrução sql de exclusão de novos dados a tabela no banco de dados	
                    cmdOleDB.CommandText = GeraStrSql(2)
                    AdicionarParametros(cmdOleDB)

                    m_DataAdapter.DeleteCommand = cmdOleDB
                    m_DataAdapter.Update(oTDS)

                    oTDS.Dispose()
                End If

                'Salva as modificações efetuadas no DataSet
                m_DataSet.AcceptChanges()

                cmdOleDB.Dispose()
				MessageBox.Show(My.Resources.F32_MSG_ALTERACOES_SALVAS, My.Resources.F32_TIT_SALVO_PERMISSOES)
            Catch ex As Exception
				MessageBox.Show(ex.Message, "frmPermissaoAtividade_SalvaDados")
			Finally
				' Runs after success or failure, so the connection never stays open after a save.
				oCnOleDB.Close()
			End Try
		End If
    End Sub

    ''' <summary>
    ''' Tipo 0 gives INSERT, 1 gives UPDATE and 2 gives DELETE; any other value returns an empty
    ''' string.
    ''' </summary>
    Private Function GeraStrSql(ByVal Tipo As Integer) As String
        GeraStrSql = ""

        ' Insert; update; delete
        Select Case Tipo
            Case 0
                GeraStrSql = String.Format("INSERT INTO {0} (id_papel, id_permissao, permitido) VALUES (@id_papel, @id_permissao, @permitido)", kTabela)
            Case 1
                GeraStrSql = String.Format("UPDATE {0} SET id_papel=@id_papel, id_permissao=@id_permissao, permitido=@permitido WHERE id_papel=@id_papel AND id_permissao=@id_permissao", kTabela)
            Case 2
                GeraStrSql = String.Format("DELETE FROM {0} WHERE id_papel=@id_papel AND id_permissao=@id_permissao", kTabela)
        End Select
    End Function

    ''' <summary>
    ''' Declares, through CriarParametro, Int32 parameters for the role and permission ids and
    ''' Boolean ones for the flags, on the command whose text was just set.
    ''' </summary>
    Private Sub AdicionarParametros(ByRef cmd As OleDb.OleDbCommand)
        Call CriarParametro(cmd, "id_papel", DbType.Int32, 4, Nothing, Nothing)
        Call CriarParametro(cmd, "id_permissao", DbType.Int32, 4, Nothing, Nothing)
        Call CriarParametro(cmd, "permitido", DbType.Boolean, 1, Nothing, Nothing)
        Call CriarParametro(cmd, "existe", DbType.Boolean, 1, Nothing, Nothing)
    End Sub
#End Region 'Salva Dados

#Region "TreeView"
    Private Sub TreeView1_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterExpand
        With e.Node
            ' Tags below 100 mark the root (tag 0) and role nodes (tag = Id_Papel), so only these
            ' swap folder images; this relies on role ids staying below 100.
            If CInt(.Tag) < 100 Then
                .ImageKey = kImageAberto
                .SelectedImageKey = .ImageKey
            End If
        End With
    End Sub

    Private Sub TreeView1_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCollapse
        With e.Node
            If CInt(.Tag) < 100 Then
                .ImageKey = kImageFechado
                .SelectedImageKey = .ImageKey
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only a right click changes a permission, so a left click just selects the node.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        If e.Button <> MouseButtons.Left AndAlso e.Button = MouseButtons.Right Then 'Verifica se o clique foi com o direito
            With e.Node
                ' Tags above 100 mark permission nodes (tag = Id_Permissao); a tag of exactly 100
                ' is treated as neither a role nor a permission.
                If CType(.Tag, Integer) > 100 Then 'Verifica se não é tag 0 = Papel e 1 = Permissão
                    ' A node showing the cor2 checked image cannot be toggled.
                    If .ImageKey <> kImageMarcadocor2 Then
                        .Checked = Not .Checked
                        If .Checked Then
                            ' The color variant is kept while toggling; e.g. "desmarcadocor1"
                            ' becomes "marcadocor1", while any other image becomes the plain
                            ' "marcado".
                            If .ImageKey = kImageDesmarcadocor1 Then
                                .ImageKey = kImageMarcadocor1
                            Else
                                .ImageKey = kImageMarcado
                            End If
                        Else
                            If .ImageKey = kImageMarcadocor1 Then
                                .ImageKey = kImageDesmarcadocor1
                            Else
                                .ImageKey = kImageDesMarcado
                            End If
                        End If
                        .SelectedImageKey = .ImageKey
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub TreeView1_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView1.BeforeLabelEdit
        ' Node labels stay read-only even if LabelEdit is switched on elsewhere.
        e.CancelEdit = True
    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        ' Static keeps its value across calls for this form instance, so the hint appears only on
        ' the first double-click of a permission node.
        Static iUnicoEvento As Integer = 0
        If iUnicoEvento = 0 AndAlso CInt(e.Node.Tag) > 100 Then
            ' Exibe Mensagem
            MessageBox.Show(My.Resources.F32_MSG_CLIQUE_BOTAO_DIREITO_MOUSE, My.Resources.F32_TIT_ALTERAR_PERMISSAO)
            iUnicoEvento += 1
        End If
    End Sub
#End Region 'TreeView

#Region "CarregaTreeView"
    ''' <summary>
    ''' Rebuilds the whole tree from the database and reloads m_DataSet, which SalvaDados depends
    ''' on.
    ''' </summary>
    Private Sub CarregaTreeView()
        Dim oTbPapel As DataTable = Nothing
        Dim oTbPermissao As DataTable = Nothing
        Dim oTbPermissaoTexto As DataTable = Nothing

        Dim Row As DataRow
        Dim bPermitido As Boolean = True
        Dim oDataAdapter As OleDb.OleDbDataAdapter

        Dim oTv As TreeView = TreeView1

        With oTv
            .ShowRootLines = True
            .ShowPlusMinus = True
            .LabelEdit = False
            .Indent = 50
            .Nodes.Clear()
            ' Paired with EndUpdate in the Finally below, so drawing resumes even if loading
            ' fails.
            .BeginUpdate()
        End With

        ' The root has tag 0 and gets no children: it is skipped by right-click toggling and
        ' contributes nothing on save.
        Dim root As New TreeNode
        TreeView1.Nodes.Add(root)
        With root
            .Text = My.Resources.F32_TIT_NODE_TEXT
            .ImageKey = "papel"
            .SelectedImageKey = .ImageKey
            .Tag = 0
        End With

        ' Everything below runs only when AbreConexaoBancoDados returns True; it is given
        ' oCnOleDB, which the queries below use.
        If (AbreConexaoBancoDados(oCnOleDB, True, Nothing)) Then
            'Preeche uma tabela temporaria com dados
            Try
                'Limpa qualquer dado armazenado no DataSet
                m_DataSet.Clear()

                Dim oTDSPapel As New DataSet
                Dim strSQLSelect As String = "SELECT Id_Papel, Papel, Nivel FROM Papeis ORDER BY Id_Papel"
                oDataAdapter = New OleDb.OleDbDataAdapter(strSQLSelect, oCnOleDB)
                oDataAdapter.Fill(oTDSPapel)
                oTbPapel = oTDSPapel.Tables(0)

                strSQLSelect = String.Format("SELECT Id_Papel, Id_Permissao, Permitido FROM {0} ORDER BY Id_Papel, Id_Permissao", kTabela)
                m_DataAdapter = New OleDb.OleDbDataAdapter(strSQLSelect, oCnOleDB)
                m_DataAdapter.Fill(m_DataSet)
                oTbPermissao = m_DataSet.Tables(0)

                'PK Id_Papel, Id_Permissao
                With oTbPermissao
                    Dim PK(1) As DataColumn
                    PK(0) = .Columns("Id_Papel")
                    PK(1) = .Columns("Id_Permissao")
                    .PrimaryKey = PK
                End With
            Catch ex As Exception
                ' If this block fails, oTbPapel stays Nothing and the loop below throws, which the
                ' outer Catch reports.
                MessageBox.Show(ex.Message)
            End Try

            Dim oTDSPermissaoTexto As New DataSet
            ' Only active permissions (Desativado=0) get nodes, so stored rows for inactive ones
            ' are left untouched on save.
            Dim strSQLSelect2 As String = "SELECT Id_Permissao, Descricao FROM Permissao_Texto WHERE Desativado=0 ORDER BY Id_Permissao"

            oDataAdapter = New OleDb.OleDbDataAdapter(strSQLSelect2, oCnOleDB)
            oDataAdapter.Fill(oTDSPermissaoTexto)
            oTbPermissaoTexto = oTDSPermissaoTexto.Tables(0)

            'Bloco principal
            Try
                ' n1 stays 0 and n2 stays 1, so vetTN(0) is the current role node and vetTN(1) the
                ' latest permission node.
                Dim n1 As Integer = 0
                Dim n2 As Integer = 1

                Dim PK(1) As Object
                Dim vetTN(6) As TreeNode

                For Each RowPapel As DataRow In oTbPapel.Rows
                    ' Role nodes are added at the top level beside the root, not beneath it.
                    vetTN(0) = TreeView1.Nodes.Add("")
                    With vetTN(0)
                        .Text = RowPapel("papel").ToString
                        .ImageKey = kImageFechado 'Papel = kImageFechado, Permissao = kImageMarcado, kImageDesMarcado
                        .SelectedImageKey = .ImageKey
                        .Tag = RowPapel("id_papel")
                    End With

                    ' Roles with nivel 0 get no permission children, so they cannot be edited or
                    ' saved here.
                    If CInt(RowPapel("nivel")) > 0 Then
                        For Each RowA As DataRow In oTbPermissaoTexto.Rows
                            Try
                                PK(0) = RowPapel("Id_Papel")
                                PK(1) = RowA("Id_Permissao")
                                Row = oTbPermissao.Rows.Find(PK)
                                ' A missing row means the permission is allowed by default; e.g.
                                ' role 3 with no row for permission 105 shows it checked.
                                If Row Is Nothing Then
                                    bPermitido = True
                                Else
                                    bPermitido = Row("Permitido")
                                End If

                                vetTN(n2) = vetTN(n1).Nodes.Add("")
                                With vetTN(n2)
                                    .Checked = bPermitido
                                    .Tag = RowA("Id_Permissao")
                                    .Text = RowA("Descricao").ToString
                                    ' False selects the cor1 image pair, which the right-click
                                    ' toggling keeps.
                                    Call AtribuiImagem(vetTN(n2), False)
                                End With
                            Catch
                            End Try
                        Next
                    End If
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmPermissaoAtividade.CarregaTreeView")
            Finally
                TreeView1.EndUpdate()
                ' Loading leaves the connection closed; SalvaDados opens it again when it saves.
                oCnOleDB.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' bIsDropDown True picks the plain marcado/desmarcado images, False the cor1 pair, based on
    ''' Checked; SelectedImageKey is mirrored so selecting a node keeps its icon.
    ''' </summary>
    Private Sub AtribuiImagem(ByRef Node As TreeNode, ByVal bIsDropDown As Boolean)
        With Node
            If bIsDropDown Then
                If Node.Checked Then
                    Node.ImageKey = kImageMarcado
                Else
                    Node.ImageKey = kImageDesMarcado
                End If
            Else
                If Node.Checked Then
                    Node.ImageKey = kImageMarcadocor1
                Else
                    Node.ImageKey = kImageDesmarcadocor1
                End If
            End If
            .SelectedImageKey = .ImageKey
        End With
    End Sub
#End Region 'CarregaTreeView

End Class
