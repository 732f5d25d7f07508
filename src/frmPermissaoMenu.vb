''' <summary>
''' Builds a tree of roles and menu items so that an administrator can mark which items each role
''' may use, and writes the blocked items to the Permissao_Menu table. On Shown, CarregaTreeView
''' loads the roles and the stored permission rows into m_DataSet, then adds one checkable node per
''' tagged menu item under each role of nivel above 0. Right-clicking an item node toggles its check
''' and image. SalvaDados walks the tree, records each unchecked item in m_DataSet, and pushes the
''' changes through m_DataAdapter. The existe column works as a mark-and-sweep flag across loading
''' and saving, so rows that are not revisited during a save are removed.
''' </summary>
Public Class frmPermissaoMenu

    Private Const kImageAberto = "open"
    Private Const kImageFechado = "closed"
    Private Const kImageMarcado = "marcado"
    Private Const kImageDesMarcado = "desmarcado"
    Private Const kImageMarcadocor1 = "marcadocor1"
    Private Const kImageDesmarcadocor1 = "desmarcadocor1"
    Private Const kImageMarcadocor2 = "marcadocor2"
    Private Const kImageDesMarcadocor2 = "desmarcadocor2"

    Private Const kTabela = "Permissao_Menu"
    Private Const kCampoCodigo = "Id_Permissao"
    Private Const kPosPkey = 0

    ''' <summary>
    ''' Opened by Conexao.AbreConexaoBancoDados during loading and closed right after. SalvaDados
    ''' reopens it for the save, and FormClosed disposes it.
    ''' </summary>
    Private oCnOleDB As Data.OleDb.OleDbConnection
    Private m_DataAdapter As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Holds the Permissao_Menu rows as Tables(0), keyed on (Id_Papel, Id_Objeto). CarregaTreeView
    ''' fills it and SalvaDados edits it, so its contents persist between saves while the form is
    ''' open.
    ''' </summary>
    Private m_DataSet As DataSet = New DataSet
    Private m_MenuStrip As MenuStrip
    ''' <summary>
    ''' Default form height, replaced by the stored per-form value on Load and compared against the
    ''' current height on close.
    ''' </summary>
    Private miMeHeight As Integer = 454

    ''' <summary>
    ''' Must be assigned before the form is shown, because CarregaTreeView lists the menu items from
    ''' m_MenuStrip when Shown fires.
    ''' </summary>
    WriteOnly Property MenuStrip() As MenuStrip
        Set(ByVal value As MenuStrip)
            m_MenuStrip = value
        End Set
    End Property

    '--------------------------------EVENTOS DO FORMULARIO-------------------------------------
    Private Sub Formulario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Resources.Login_ico
        ' Reads the stored height under the key "<form name>.Height", falling back to 454 when
        ' nothing is stored.
        miMeHeight = AppConfigTrab.LerAppConfig("Formularios", Me.Name & ".Height", miMeHeight.ToString, True, "")
        Me.Height = miMeHeight

        ' Resize fixes the width, so a maximized window is returned to normal state.
        If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal

        Oper_Diversas.CentraFormulario(Me, MDIParent1)
    End Sub

    Private Sub frmPermissao_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CarregaTreeView()
        ' Permissions can be viewed by anyone, but saving is enabled only when the global gidNivel
        ' equals 0.
        Salvar_Button.Enabled = (gidNivel = 0)
    End Sub

    Private Sub frmPermissao_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Writes the height only when it differs from the value read on Load, so the configuration
        ' is not rewritten on every close.
        If Me.Height <> miMeHeight Then AppConfigTrab.SalvaAppConfig("Formularios", Me.Name & ".Height", Me.Height.ToString, True, "")

        oCnOleDB.Dispose()
    End Sub

    Private Sub frmPermissao_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
            ' The width is pinned at 547 and the height is kept at 360 or more. The tree fills the
            ' height minus 70 for the buttons below it.
            Me.Width = 547
            If Me.Height < 360 Then Me.Height = 360
            TreeView1.Height = Me.Height - 70
        End If
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.Resources.HLP_Permissao_Menu)
    End Sub

    'Exemplo OleDB VB 2010 
    'http://www.youtube.com/watch?v=8NafOlY3Zpw
    'parte 1
    'http://www.youtube.com/watch?v=3NY8shMMV08
    'parte 2
    'http://www.youtube.com/watch?v=tH1TnEIFntU
    'parte 3

    Private Sub Salvar_Button_Click(sender As System.Object, e As System.EventArgs) Handles Salvar_Button.Click
        SalvaDados()
    End Sub

    Private Sub Cancelar_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancelar_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' First pass copies the tree state into m_DataSet. Second pass sends the inserts and updates,
    ''' then deletes rows whose existe flag stayed False. If the first pass throws, the error is
    ''' shown and the second pass still runs on whatever was already changed.
    ''' </summary>
    Private Sub SalvaDados()

        Dim dt As DataTable
        Dim Id_Papel As Integer
        Dim Id_Objeto As Integer

        Try
            dt = m_DataSet.Tables(0)

            ' define uma chave primária para a DataTable. 
            With dt
                ' Sets the same composite key as CarregaTreeView so that Rows.Find in
                ' IncluiOuAlteraDT can locate a row by role and item.
                .PrimaryKey = New DataColumn() _
                                {.Columns(0), .Columns(1)}
            End With

            Dim Key(1) As Object

            Id_Papel = 0
            Id_Objeto = 0

            ' Roles are top-level nodes beside the root node. Below each role, the six nested
            ' loops cover the deepest level AdicionaNivel can produce (n2 = 6).
            For Each Node1 As TreeNode In TreeView1.Nodes
                ' The first top-level node is the root node with Tag 0 and no children, so it
                ' contributes nothing.
                Id_Papel = Node1.Tag
                For Each Node2 As TreeNode In Node1.Nodes
                    Id_Objeto = Node2.Tag
                    If Id_Objeto > 100 Then
                        ' Only unchecked items are recorded, as rows with menu False. A checked
                        ' item gets no row because a missing row already means "allowed" when the
                        ' tree is loaded.
                        If Not Node2.Checked Then IncluiOuAlteraDT(dt, Id_Papel, Id_Objeto, Node2.Checked)
                    End If
                    For Each Node3 As TreeNode In Node2.Nodes
                        Id_Objeto = Node3.Tag
                        If Id_Objeto > 100 Then
                            If Not Node3.Checked Then IncluiOuAlteraDT(dt, Id_Papel, Id_Objeto, Node3.Checked)
                        End If
                        For Each Node4 As TreeNode In Node3.Nodes
                            Id_Objeto = Node4.Tag
                            If Id_Objeto > 100 Then
                                If Not Node4.Checked Then IncluiOuAlteraDT(dt, Id_Papel, Id_Objeto, Node4.Checked)
                            End If
                            For Each Node5 As TreeNode In Node4.Nodes
                                Id_Objeto = Node5.Tag
                                If Id_Objeto > 100 Then
                                    If Not Node5.Checked Then IncluiOuAlteraDT(dt, Id_Papel, Id_Objeto, Node5.Checked)
                                End If
                                For Each Node6 As TreeNode In Node5.Nodes
                                    Id_Objeto = Node6.Tag
                                    If Id_Objeto > 100 Then
                                        If Not Node6.Checked Then IncluiOuAlteraDT(dt, Id_Papel, Id_Objeto, Node6.Checked)
                                    End If
                                    For Each Node7 As TreeNode In Node6.Nodes
                                        Id_Objeto = Node7.Tag
                                        If Id_Objeto > 100 Then
                                            If Not Node7.Checked Then IncluiOuAlteraDT(dt, Id_Papel, Id_Objeto, Node7.Checked)
                                        End If
                                    Next
                                Next
                            Next
                        Next
                    Next
                Next
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmPermissaoMenu.SalvaDados 1")
        End Try

        ' Without pending changes the connection is never opened and no message is shown.
        If m_DataSet.HasChanges Then                                                                                           ' nada alterado não atualiza a base
            Try
                oCnOleDB.Open()
                ' One command object is reused for the insert, update and delete passes, with its
                ' text and parameters replaced before each Update.
                Dim cmd As OleDb.OleDbCommand = oCnOleDB.CreateCommand
                cmd.CommandType = CommandType.Text

                If m_DataSet.HasChanges(DataRowState.Added) Then
                    Dim dtAdded As DataSet = New DataSet
                    ' GetChanges returns a copy holding only the added rows. Updating that copy
                    ' leaves the row states in m_DataSet untouched, which is why AcceptChanges
                    ' follows.
                    dtAdded = m_DataSet.GetChanges(DataRowState.Added)
                    cmd.CommandText = GeraStrSql(0)
                    AdicionarParametros(cmd)

                    m_DataAdapter.InsertCommand = cmd
                    m_DataAdapter.Update(dtAdded)
                    dtAdded.Dispose()
                End If

                If m_DataSet.HasChanges(DataRowState.Modified) Then
                    Dim dtModified As DataSet = New DataSet
                    dtModified = m_DataSet.GetChanges(DataRowState.Modified)
                    cmd.CommandText = GeraStrSql(1)
                    AdicionarParametros(cmd)

                    m_DataAdapter.UpdateCommand = cmd
                    m_DataAdapter.Update(dtModified)
                    dtModified.Dispose()
                End If

                If m_DataSet.HasChanges(DataRowState.Deleted) Then
                    Dim dtDeleted As DataSet = New DataSet
                    dtDeleted = m_DataSet.GetChanges(DataRowState.Deleted)
                    cmd.CommandText = GeraStrSql(2)
                    AdicionarParametros(cmd)

                    m_DataAdapter.DeleteCommand = cmd
                    m_DataAdapter.Update(dtDeleted)
                    dtDeleted.Dispose()
                End If

                ' Marks every row in m_DataSet as unchanged, so that the copies already written
                ' are not sent again on the next save.
                m_DataSet.AcceptChanges()

                ' This must run after the UPDATE pass. Rows loaded from the table but not
                ' revisited during this save still carry existe = False from CarregaTreeView or the last save, and
                ' the UPDATE writes that to the table. This statement then removes them. For
                ' example, role 3 had items 205 and 310 blocked, and the administrator now allows
                ' 310. Item 205 is refreshed with existe True and kept, while the row for 310 is
                ' written with existe 0 and then deleted here.
                Dim strSql As String = String.Format("DELETE FROM {0} WHERE existe = 0", kTabela)
                ExecutaSQL(cmd, strSql, True)
                ' Select returns an array, so rows can be removed from the table while the loop
                ' runs. This mirrors the database DELETE in memory.
                For Each row As DataRow In m_DataSet.Tables(0).Select("existe = False")
                    m_DataSet.Tables(0).Rows.Remove(row)
                Next
                ' Resets the flag on the surviving rows. This way, the next save again keeps only
                ' the rows it revisits.
                For Each row As DataRow In m_DataSet.Tables(0).Rows
                    row.Item("existe") = False
                Next
                cmd.Dispose()

                MessageBox.Show(My.Resources.Resources.F32_MSG_ALTERACOES_SALVAS, My.Resources.Resources.F32_TIT_SALVO_PERMISSOES)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmPermissaoMenu.SalvaDados 2")
            Finally
                oCnOleDB.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Upserts one permission row in dt by its (role, item) key. An existing row has its menu value
    ''' overwritten, and a missing one is appended as Added. Either way existe becomes True, marking
    ''' the row as kept for the sweep in SalvaDados. Errors are shown and swallowed, so the save
    ''' loop goes on with the next node.
    ''' </summary>
    Private Sub IncluiOuAlteraDT(ByRef dt As DataTable, ByVal id_papel As Integer, ByVal id_objeto As Integer, ByVal NodeChecked As Boolean)
        Try
            'procura pela chave
            Dim Key1(1) As Object
            Key1(0) = id_papel
            Key1(1) = id_objeto
            Dim row As DataRow = dt.Rows.Find(Key1)

            ' se não encontrar insere
            If row IsNot Nothing Then
                'altera
                row.Item("menu") = NodeChecked
                row.Item("existe") = True
            Else
                'insere
                row = dt.NewRow
                row.Item("id_papel") = id_papel
                row.Item("id_objeto") = id_objeto
                row.Item("menu") = NodeChecked
                row.Item("existe") = True
                dt.Rows.Add(row)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "IncluiOuAlteraDT")
        End Try
    End Sub

    ''' <summary>
    ''' Tipo 0 gives the INSERT, 1 the UPDATE and 2 the DELETE for the permission table. Any other
    ''' value returns an empty string.
    ''' </summary>
    Private Function GeraStrSql(ByVal Tipo As Integer) As String
        Dim strSql As String = ""

        Select Case Tipo
            Case 0

                strSql = String.Format("INSERT INTO {0} " &
                    "(id_papel, id_objeto, menu, existe) " &
                    "VALUES " &
                    "(@id_papel, @id_objeto, @menu, @existe)", kTabela)
            Case 1

                strSql = String.Format("UPDATE {0} SET " &
                    "id_papel=@id_papel, " &
                    "id_objeto=@id_objeto, " &
                    "menu=@menu, " &
                    "existe=@existe " &
                    "WHERE (id_papel=@id_papel AND id_objeto=@id_objeto)", kTabela)
            Case 2
                strSql = String.Format("DELETE FROM {0} " &
                    "WHERE (id_papel=@id_papel AND id_objeto=@id_objeto)", kTabela)
        End Select

        Return strSql
    End Function

    Private Sub AdicionarParametros(ByRef cmd As OleDb.OleDbCommand)
        ' Parameters are added in the column order of the INSERT: role, item, menu and existe.
        CriarParametro(cmd, "id_papel", DbType.Int32, 4, Nothing, Nothing)
        CriarParametro(cmd, "id_objeto", DbType.Int32, 4, Nothing, Nothing)
        CriarParametro(cmd, "menu", DbType.Boolean, 1, Nothing, Nothing)
        CriarParametro(cmd, "existe", DbType.Boolean, 1, Nothing, Nothing)
    End Sub

    '--------------------------------EVENTOS DO TREEVIEW-------------------------------------
    'ways to traverse the treeview
    'http://www.dotnetperls.com/treeview
    'Treeview FaceBook VB 2010
    'http://www.youtube.com/watch?v=axng_zsWjCs

    Private Sub TreeView1_AfterExpand(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterExpand
        With e.Node
            'Muda a imagem quando o nodo for expandido
            If CInt(.Tag) < 100 Then
                .ImageKey = kImageAberto
                .SelectedImageKey = .ImageKey
            End If
        End With
    End Sub

    Private Sub TreeView1_AfterCollapse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCollapse
        ' muda a imagem quando o nodo for recolhido
        With e.Node
            If CInt(.Tag) < 100 Then
                .ImageKey = kImageFechado
                .SelectedImageKey = .ImageKey
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only the right button changes anything. A left click just selects the node.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Select Case e.Button
            Case MouseButtons.Left
            Case MouseButtons.Right
                With e.Node
                    ' itens permanentemente liberados não mudam
                    If CInt(.Tag) > 100 AndAlso .ImageKey <> kImageMarcadocor2 Then
                        .Checked = Not .Checked
                        If .Checked Then
                            ' Keeps the cor1 family for top-level menu bar items, so toggling
                            ' never turns them into drop-down images. For example, desmarcadocor1
                            ' becomes marcadocor1, while desmarcado becomes marcado.
                            If .ImageKey = kImageDesmarcadocor1 Then
                                .ImageKey = kImageMarcadocor1
                            Else
                                .ImageKey = kImageMarcado
                            End If
                        ElseIf .ImageKey = kImageMarcadocor1 Then
                            .ImageKey = kImageDesmarcadocor1
                        Else
                            .ImageKey = kImageDesMarcado
                        End If
                        .SelectedImageKey = .ImageKey
                    End If
                End With
        End Select
    End Sub

    Private Sub TreeView1_BeforeLabelEdit(sender As Object, e As NodeLabelEditEventArgs) Handles TreeView1.BeforeLabelEdit
        ' Always cancel editing.
        e.CancelEdit = True
    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        ' mostra a dica somente uma vez
        Static iAvisos As Integer = 0
        ' A Static local in an instance method is kept per form instance, so the hint appears on
        ' the first double-click of an item node in each opened form.
        If iAvisos = 0 AndAlso CInt(e.Node.Tag) > 100 Then
            MessageBox.Show(My.Resources.Resources.F32_MSG_CLIQUE_BOTAO_DIREITO_MOUSE, My.Resources.Resources.F32_TIT_ALTERAR_PERMISSAO)
            iAvisos += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from the database and the menu strip, and reloads m_DataSet. If the
    ''' connection cannot be opened, only the root node is shown.
    ''' </summary>
    Private Sub CarregaTreeView()
        With TreeView1
            .ShowRootLines = True
            .ShowPlusMinus = True
            .LabelEdit = False
            .Indent = 50
            .Nodes.Clear()
            ' BeginUpdate stops repainting until EndUpdate in the Finally block below. That block
            ' runs only when the connection opened.
            .BeginUpdate()
        End With
        Dim rootNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode()
        TreeView1.Nodes.Add(rootNode)

        With rootNode
            .Text = My.Resources.Resources.F32_TIT_NODE_TEXT
            .ImageKey = "papel"
            .SelectedImageKey = .ImageKey
            .Tag = 0
        End With

        Dim dtPapeis As DataTable = Nothing
        Dim dtPermissoes As DataTable = Nothing


        If Conexao.AbreConexaoBancoDados(oCnOleDB, True, Nothing) Then

            Try
                ' Clears the rows left from an earlier load so that Fill does not add duplicates.
                m_DataSet.Clear()

                Dim ds As DataSet = New DataSet
                Dim strSql As String = "SELECT Id_Papel, Papel, Nivel FROM Papeis ORDER BY Id_Papel"
                Dim daPapeis As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strSql, oCnOleDB)
                daPapeis.Fill(ds)
                dtPapeis = ds.Tables(0)

                strSql = String.Format("SELECT Id_Papel, Id_Objeto, Menu, existe FROM {0} ORDER BY Id_Papel, Id_Objeto", kTabela)
                m_DataAdapter = New OleDb.OleDbDataAdapter(strSql, oCnOleDB)
                m_DataAdapter.Fill(m_DataSet)
                dtPermissoes = m_DataSet.Tables(0)

                ' inicializar todos registros existentes a false  para permssao_menu
                For Each row As DataRow In dtPermissoes.Rows
                    ' Every stored row starts unmarked. SalvaDados marks the ones it revisits and
                    ' deletes the rest.
                    row.Item("existe") = False
                Next

                ' define uma chave primária para a DataTable. 
                With dtPermissoes
                    .PrimaryKey = New DataColumn() _
                                    {.Columns(0), .Columns(1)}
                End With

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                oCnOleDB.Close()
            End Try

            'lista todos os itens de menu
            Dim lstMenu As List(Of ToolStripItem) = ListaMenu.Lista(m_MenuStrip)
            ' se não achar deixa todos disponiveis para o usuario como padrão
            Dim MenuDisponivel As Boolean = True
            Dim Id_Objeto As Integer = 0
            ' cria dois objetos para procura rapida no datatable
            Dim Key(1) As Object

            ' Node(k) holds the last node added at depth k, where 0 is the role. A child item is
            ' attached under Node(n1), the most recent node one level up. This builds the right
            ' tree only if ListaMenu.Lista returns each item right after its parent chain.
            Dim Node(6) As TreeNode
            Dim n1 As Integer = 0
            Dim n2 As Integer = 1

            Try
                For Each Papel As DataRow In dtPapeis.Rows
                    ' Add with Function Add(). NOT TreeView1.Nodes.Add(Node, "Text", 0).
                    ' When Add(text) overload is supplied with a different image index value, it will display incorrectly. 
                    Node(0) = TreeView1.Nodes.Add("")
                    With Node(0)
                        .Text = Papel.Item("papel").ToString
                        .ImageKey = kImageFechado
                        .SelectedImageKey = .ImageKey
                        .Tag = (Papel.Item("id_papel"))
                    End With

                    ' Roles with nivel 0 get no item nodes. SalvaDados therefore records nothing
                    ' for them, and their stored rows are swept on the next save.
                    If CInt(Papel.Item("nivel")) > 0 Then             ' se for analista nivel 0 não aciona
                        ' Carrega todos os itens de menu e atribui a permissão que ce tem para este item

                        For Each objMenu As ToolStripItem In lstMenu
                            Try
                                Try
                                    ' A missing tag converts to 0 and a non-numeric one throws and
                                    ' is set to 0. Either way the item is skipped by the check
                                    ' below.
                                    Id_Objeto = objMenu.Tag
                                Catch ex As Exception
                                    Id_Objeto = 0
                                End Try

                                If Id_Objeto > 0 Then
                                    'define o valor da chave
                                    Key(0) = Papel.Item("Id_Papel")
                                    Key(1) = Id_Objeto

                                    ' procura objeto no dataset
                                    Dim row As DataRow = dtPermissoes.Rows.Find(Key)
                                    If row IsNot Nothing Then
                                        'mudança para não afetar as permissões existentes #1
                                        MenuDisponivel = row.Item("Menu")
                                    Else
                                        ' se não achar, é padrão que fica disponivel
                                        MenuDisponivel = True
                                    End If


                                    'verifica item de menu é item filho de outro
                                    'cria a treenode
                                    n1 = 0
                                    n2 = 1
                                    ' Sets n1 and n2 from the item's nesting depth. For a
                                    ' top-level item n1 is 0 and n2 is 1, so the node goes under
                                    ' the role node.
                                    AdicionaNivel(objMenu, n1, n2)

                                    Node(n2) = Node(n1).Nodes.Add("")
                                    With Node(n2)
                                        .Checked = MenuDisponivel
                                        .Tag = Id_Objeto
                                        .Text = objMenu.Text.Replace("&", "")
                                        ' se o item de menu em questão não puder ser bloqueado, fica permanentemente liberado.
                                        If NaoBloquear(Id_Objeto) Then
                                            .ImageKey = kImageMarcadocor2
                                            .SelectedImageKey = .ImageKey
                                            .Checked = True
                                        Else
                                            ' Owner.IsDropDown is False only for items sitting
                                            ' directly on the menu bar, which get the cor1 images.
                                            AtribuiImagem(Node(n2), objMenu.Owner.IsDropDown)
                                        End If
                                    End With
                                End If
                            Catch ex As Exception
                            End Try
                        Next
                    End If
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmPermissaoMenu.CarregaTreeView")
            Finally
                TreeView1.EndUpdate()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Picks the check image from the node's Checked state. bIsDropDown chooses the plain pair for
    ''' drop-down items and the cor1 pair for menu bar items. SelectedImageKey is kept equal so that
    ''' the image does not change when the node is selected.
    ''' </summary>
    Private Sub AtribuiImagem(ByRef Node As TreeNode, ByVal bIsDropDown As Boolean)

        With Node
            If bIsDropDown Then
                If .Checked Then
                    .ImageKey = kImageMarcado
                Else
                    .ImageKey = kImageDesMarcado
                End If
            Else
                If .Checked Then
                    .ImageKey = kImageMarcadocor1
                Else
                    .ImageKey = kImageDesmarcadocor1
                End If
            End If
            .SelectedImageKey = .ImageKey
        End With
    End Sub

    ''' <summary>
    ''' Counts how many drop-down owners lie above the item, up to five. A top-level menu item gives
    ''' n1 = 0, n2 = 1. If a chain member is missing, the exception is swallowed and the levels
    ''' counted so far are kept.
    ''' </summary>
    Private Sub AdicionaNivel(ByVal menu As ToolStripItem, ByRef n1 As Integer, ByRef n2 As Integer)
        Try
            n1 = 0
            n2 = 1
            ' For example, an item inside a menu bar drop-down has a drop-down owner, but its
            ' OwnerItem sits on the bar, not on a drop-down. That gives n1 = 1 and n2 = 2, so the
            ' node attaches under the last level-1 node.
            If menu.Owner.IsDropDown Then
                ' se for nivel 1 do menu
                n1 += 1
                n2 += 1
                If menu.OwnerItem.IsOnDropDown Then     ' nivel 2
                    n1 += 1
                    n2 += 1
                    If menu.OwnerItem.OwnerItem.IsOnDropDown Then        ' nivel 3
                        n1 += 1
                        n2 += 1
                        If menu.OwnerItem.OwnerItem.OwnerItem.IsOnDropDown Then
                            n1 += 1
                            n2 += 1

                            ' This is the deepest check. The resulting n2 = 6 is the highest index
                            ' of the Node array in CarregaTreeView.
                            If menu.OwnerItem.OwnerItem.OwnerItem.OwnerItem.IsOnDropDown Then
                                n1 += 1
                                n2 += 1
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    End Class
