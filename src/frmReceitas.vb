' Edits the recipe text and recipe flag of one product, read by id from the Produtos table, and
' copies every product recipe into a separate Receitas.MDB database. The caller sets ConexaoDB,
' Id_Produto and NomeProduto before the form is shown. On Shown, the row is filled into m_DataSet,
' exposed through BindingSource1 and bound to the checkbox and rich text box. Save and delete
' write the row back through SalvaDataSet. The connection is opened and closed around each
' database step, and mbAddNewItem marks an insert that has not been saved yet, which keeps Delete
' disabled.
Imports System.Data.OleDb

Public Class frmReceitas
    ''' <summary>
    ''' Names both the database table and the DataTable held in m_DataSet, so
    ''' Rows(BindingSource1.Position) lookups and saves use the same name.
    ''' </summary>
    Const TABELA = "Produtos"
    Private miId_Produto As Integer = -1
    Private msProduto As String
    Private m_DataSet As DataSet = New DataSet
    Private m_Cn As OleDbConnection
    Private mbAddNewItem As Boolean = False
    Private mbEditItem As Boolean = False
    Private maDimensaoForm() As Integer = {50, 70, 460, 795}


    ''' <summary>
    ''' The connection should be handed over closed, since LerReceita, SalvaDataSet and
    ''' TranfereRegistros call Open on it themselves, and Open fails on an already open connection.
    ''' </summary>
    Public WriteOnly Property ConexaoDB() As OleDbConnection
        Set(ByVal value As OleDbConnection)
            m_Cn = value
        End Set
    End Property

    Public WriteOnly Property Id_Produto() As Integer
        Set(ByVal value As Integer)
            miId_Produto = value
        End Set
    End Property

    Public WriteOnly Property NomeProduto() As String
        Set(ByVal value As String)
            msProduto = value
        End Set
    End Property

    Private Sub frmReceitas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)
    End Sub

    Private Sub frmReceitas_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The data source is set inside LerReceita before the bindings are added, so the bindings
        ' find the TemReceita and Receita columns of the loaded table.
        LerReceita()
        BindingNavigator1.BindingSource = BindingSource1
        AssociarDataBinding()
        AtribuiValorFixo()
    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As Object, _
                         ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)
    End Sub
    Private Sub AtribuiValorFixo()
        ' The product name comes from NomeProduto, not from the row, because the query selects no
        ' name column; it is reapplied after a deletion.
        Produto_TextBox.Text = msProduto
    End Sub

    Private Sub AssociarDataBinding()
        Try
            TemReceita.DataBindings.Add(New Binding("Checked", Me.BindingSource1, "TemReceita", True))
            ' With formatting enabled, a DBNull Receita shows as empty text instead of raising an
            ' error.
            RichTextBox1.DataBindings.Add(New Binding("Text", Me.BindingSource1, "Receita", True))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AssociarDataBinding")
        End Try
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        '-----------------------------------------------
        ' Em vez de incluir    clique BindingNavigatorAddNewItem, 
        'seta botões para edição pra Incluir necessita clicar em salvar.
        '-----------------------------------------------
        If Not ReceitaExiste() Then
            ' Only the controls change here; the row itself receives the new text when Save runs
            ' EndEdit.
            mbAddNewItem = True
            AtivaBotoes(True)
            RichTextBox1.Text = String.Empty
            RichTextBox1.Focus()
        End If
    End Sub

    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click

        ' The flag is forced on before EndEdit, so the committed row always records that it has a
        ' recipe.
        TemReceita.Checked = True
        Oper_Diversas.GravaVinculos(BindingSource1)
        ' EndEdit copies the bound control values into the DataRow; without it HasChanges stays
        ' False and SalvaDataSet writes nothing.
        BindingSource1.EndEdit()
        SalvaDataSet()
        mbAddNewItem = False
        ' With mbAddNewItem now False, Delete is enabled again, and Add is disabled because
        ' ReceitaExiste now returns True.
        AtivaBotoes(True)

    End Sub

    Private Sub BindingNavigatorCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorCancelar.Click
        BindingSource1.CancelEdit()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click

        If ReceitaExiste() Then
            If MessageBox.Show("Deseja excluir a receita do produto: " & msProduto, _
                               "Excluir Receita", _
                               MessageBoxButtons.YesNo, _
                         MessageBoxIcon.Question, _
                         MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                TemReceita.Checked = False
                RichTextBox1.Text = String.Empty
                ' The row is kept and only its fields are cleared, so the save is an update.
                ' Rows(Position) matches the binding position because the BindingSource is bound
                ' to the table directly.
                m_DataSet.Tables(TABELA).Rows(BindingSource1.Position)("Receita") = DBNull.Value
                ' The unchecked box is not written to the row without EndEdit: the flag is cleared here too.
                m_DataSet.Tables(TABELA).Rows(BindingSource1.Position)("TemReceita") = False
                SalvaDataSet()
                ' Passing False clears mbAddNewItem and disables Save, Cancel, Delete and the edit
                ' group, while Add is enabled because no recipe remains.
                AtivaBotoes(False)
                AtribuiValorFixo()
            End If

        End If
    End Sub

    Private Sub TransfereReceitas_ToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles TransfereReceitas_ToolStripButton.Click

        ' Unlike deletion, which defaults to No, this confirmation defaults to Yes.
        If MessageBox.Show("Confirme a transferência das receitas para o banco de dados auxiliar (Receitas.MDB).",
                           "Transferência das Receitas",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question,
                           MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            TranfereRegistros()
        End If
    End Sub

    Private Sub BindingNavigatorSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
        BindingSource1.CancelEdit()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Example: a product with a recipe and bval True gives Add off and Save, Cancel, Delete and
    ''' edit on. During an add (no recipe, mbAddNewItem True), Add, Save and Cancel are on and
    ''' Delete is off. LerReceita passes ReceitaExiste(), so a product without a recipe opens with
    ''' only Add usable.
    ''' </summary>
    Private Sub AtivaBotoes(ByVal bval As Boolean)
        ' ativa botões para Adicionar ou Editar  
        'Chama com false para desativar o botão salvar
        Dim bTemReceita As Boolean = ReceitaExiste()
        'se a edição estiver desativada 
        If Not bval Then mbAddNewItem = bval
        mbEditItem = bTemReceita
        BindingNavigatorAddNewItem.Enabled = Not bTemReceita
        BindingNavigatorSaveItem.Enabled = bval
        BindingNavigatorCancelar.Enabled = bval
        BindingNavigatorDeleteItem.Enabled = Not mbAddNewItem And bval
        GroupBox2.Enabled = bval

    End Sub

    Private Function ReceitaExiste() As Boolean
        Try
            ' Any failure, such as an empty table where Position is -1, yields False, so "no row"
            ' and "no recipe" behave alike.
            Return Not m_DataSet.Tables(TABELA).Rows(BindingSource1.Position)("Receita").Equals(DBNull.Value)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub LerReceita()
        Dim sSQL As String
        Try

            Try
                ' On the first load the Produtos table does not exist yet and Tables(TABELA) is
                ' Nothing; the swallowed exception covers that case.
                If Not m_DataSet Is Nothing AndAlso m_DataSet.Tables(TABELA).Rows.Count > 0 Then
                    m_DataSet.Tables(TABELA).Clear()
                End If
            Catch ex As Exception
            End Try

            sSQL = "SELECT Id_Produto, TemReceita, Receita FROM Produtos " &
                        "WHERE Id_Produto = @Id_Produto;"

            m_Cn.Open()

            Using cmd As OleDbCommand = m_Cn.CreateCommand
                cmd.CommandType = CommandType.Text
                cmd.CommandText = sSQL
                ' OLE DB binds parameters by position, so the name is only a label; the order is
                ' what matters.
                cmd.Parameters.AddWithValue("@Id_Produto", miId_Produto)

                Dim da As New OleDbDataAdapter
                da.SelectCommand = cmd

                da.Fill(m_DataSet)
                ' Fill creates its table under a default name, so the first table is renamed for
                ' every later lookup by TABELA.
                m_DataSet.Tables(0).TableName = TABELA
                With m_DataSet.Tables(TABELA)
                    .PrimaryKey = New DataColumn() {.Columns("Id_Produto")}
                End With

                BindingSource1.DataSource = m_DataSet.Tables(TABELA)
                AtivaBotoes(ReceitaExiste())
                ' Returning from inside the Try still runs Finally, which closes the connection.
                Return
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmReceitas.LerReceita")
        Finally
            m_Cn.Close()
        End Try
    End Sub

    Private Sub SalvaDataSet()
        Try
            If m_DataSet.HasChanges Then
                m_Cn.Open()
                ' The connection is opened only when there are changes to write; Finally closes it
                ' in both cases.
                SalvaDados.SalvaDataTable(m_Cn, m_DataSet.Tables(TABELA), TABELA, Nothing, Nothing, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmReceitas.SalvaDataSet")
        Finally
            m_Cn.Close()
        End Try
    End Sub

    Private Sub TranfereRegistros()
        Dim cnDestino As OleDbConnection
        ' Replace is case-sensitive, so only the exact text Pedidos.MDB in the orders connection
        ' string is swapped.
        Dim stringConexao As String = m_Inicial.gsStrConexaoPedidos.Replace("Pedidos.MDB", "Receitas.MDB")
        Dim dtReceita As DataTable
        Dim dtReceitasAdd As DataTable
        Dim sSQL As String

        cnDestino = Nothing
        ' If the destination cannot be opened, the Else branch reports it, and nothing is read
        ' from the source.
        If Conexao.AbreConexaoBancoDados(cnDestino, True, stringConexao) Then
            Try
            ' Nome is aliased to Produto to match the destination column, and products without a
            ' recipe are skipped.
            sSQL = "SELECT Id_Produto, Nome AS Produto, Receita FROM Produtos WHERE NOT ISNULL(Receita);"

            m_Cn.Open()
            dtReceita = Oper_Dados.GetDataTable(m_Cn, sSQL)
            m_Cn.Close()
            With dtReceita
                .PrimaryKey = New DataColumn() {.Columns("Id_Produto")}
            End With
            ' Marking every fetched row as Added makes the save issue inserts instead of treating
            ' the rows as unchanged.
            For Each drReceita As DataRow In dtReceita.Rows
                'coloca a linha em modo de inserção
                drReceita.SetAdded()
            Next

            sSQL = "SELECT Id_Produto, Produto, Receita FROM Receitas;"
            dtReceitasAdd = Oper_Dados.GetDataTable(cnDestino, sSQL)
            With dtReceitasAdd
                .PrimaryKey = New DataColumn() {.Columns("Id_Produto")}
            End With
            ' Every existing destination row is marked Deleted, so the save can clear what is
            ' already there.
            For Each drReceita As DataRow In dtReceitasAdd.Rows
                'remove as linhas do banco de dados destino
                drReceita.Delete()
            Next

            ' Merge matches rows on the Id_Produto primary keys set on both tables, combining the
            ' Added source rows and the Deleted destination rows into one table for a single save.
            dtReceita.Merge(dtReceitasAdd, True)
            SalvaDados.SalvaDataTable(cnDestino, dtReceita, "Receitas", Nothing, Nothing, Nothing)
            MessageBox.Show("A transferência das receitas para o banco de dados auxiliar, foi processada com exito!",
                                "Transferência de Receitas",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmReceitas.TranfereRegistros")
            Finally
                ' The destination connection is closed whether or not the copy succeeded.
                cnDestino.Close()
            End Try
        Else
            MessageBox.Show("O banco de dados Receitas.MDB não foi encontrado na pasta de pedidos. Favor copiar o banco de dados na pasta de pedidos para poder transferir as receitas.",
                            "Banco de dados de receitas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
