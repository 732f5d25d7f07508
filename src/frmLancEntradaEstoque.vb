' Records stock entries and exits for one product and lets the user edit or delete past movements.
' A product is chosen by code or through the search dialog, then LerDados lists its movements with
' a net total. Clicking a listed movement loads it into the edit fields through LerRegistro, which
' caches rows in m_DataTable. Inserts, edits and deletes all go through SalvaDataTable, which
' writes them to the database and refreshes the list and balance. The shared connection m_Cn is
' opened and closed around each database step, so no routine may call another while holding it
' open.
Imports System.Data.OleDb

Public Class frmLancEntradaEstoque
    Private Const kNomeTabela As String = "Lancamentos"

    ''' <summary>
    ''' Reused by SalvaDataTable, which sets a fresh Insert, Update or Delete command on it before
    ''' each batch.
    ''' </summary>
    Private m_DataAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Working cache of Lancamentos rows for the movement being edited. LimpaCampos empties its
    ''' rows but keeps its columns and key, so Incluir_Button_Click can still build rows with
    ''' NewRow.
    ''' </summary>
    Private m_DataTable As New DataTable
    Private oPrimaryKey() As Object = {"Id"}
    Private m_Cn As OleDbConnection = Nothing
    ''' <summary>
    ''' Id of the selected product, or -1 when none is valid; DadosOk and Label_Data_Click refuse to
    ''' act while it is -1.
    ''' </summary>
    Private m_IdProduto As Integer = -1
    ''' <summary>
    ''' Position in m_DataTable of the row shown in the edit fields, or -1 in insert mode.
    ''' </summary>
    Private m_Index As Integer = -1
    Private m_MascaraQuantidade As String = "###,###,##0"
    ''' <summary>
    ''' Default form dimensions handed to ConfigForm; 480 and 865 match the minimum height and width
    ''' enforced in Formulario_Resize.
    ''' </summary>
    Private maDimensaoForm() As Integer = {50, 50, 480, 865}
    Private m_SortingColumn As ColumnHeader = Nothing

    Private Sub Formulario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = My.Resources.LancEstoque_ico
        '   Ler as configuracões do form
        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)
        ' A maximized form is brought back to Normal after the saved settings are applied.
        If WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
        End If
        If Not AbreConexaoBancoDados(m_Cn, True, Nothing) Then
            Exit Sub
        End If
        ' Recuperar os dados para formatar as quantidades.
        Dim sSql As String = "SELECT MascaraQuantidade FROM Parametros WHERE Id = 1"
        Dim dr As OleDbDataReader = GetDataReader(m_Cn, sSql)
        If dr.Read Then
            m_MascaraQuantidade = dr("MascaraQuantidade").ToString
        End If
        dr.Close()
        m_Cn.Close()
        ' ler o primeiro registro
        LerRegistro(0)
    End Sub

    Private Sub frmLancEntradaEstoque_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Picker starts at the current time while the typed date stays blank, so the user must
        ' pick or type a date.
        AtribuirDataTimePicker(Now)
        Data_MaskedTextBox.Text = String.Empty
    End Sub

    Private Sub Formulario_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        If Not Me.WindowState = FormWindowState.Minimized Then
            ' When free width is not allowed the width is pinned to 865; otherwise only values
            ' below 865 are raised.
            If m_Inicial.gbLiberarWidthForm Then
                If Me.Width < 865 Then
                    ' nao pode ficar menor que o tamano minimo
                    Me.Width = 865
                End If
            Else
                ' so pode re-dimensionar acima dos valores da minimo
                Me.Width = 865
            End If
            If Me.Height < 480 Then
                ' nao pode ficar menor que o tamano minimo
                Me.Height = 480
            End If
            ' List fills the form minus a fixed 205 pixels for the controls above it, e.g. a 600
            ' high form gives a 395 high list.
            ListView1.Height = Me.Height - 205
        End If
    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        '   Salvar as configuracões do form
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)
        ' The connection lives for the whole form and is disposed only here.
        m_Cn.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Lancamento_Entrada_Estoque)
    End Sub

    ''' <summary>
    ''' Both events call the same routine; it depends only on Checked, so running it twice for one
    ''' click leaves the same result.
    ''' </summary>
    Private Sub EntradaSaida_CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles EntradaSaida_CheckBox.CheckedChanged
        InverteCheckBox()
    End Sub

    Private Sub EntradaSaida_CheckBox_Click(sender As Object, e As EventArgs) Handles EntradaSaida_CheckBox.Click
        InverteCheckBox()
    End Sub

    Private Sub InverteCheckBox()
        Dim corFundo As Color
        ' Checked means entry (blue text, navy fields), unchecked means exit (red text, maroon
        ' fields); the title and name label color change with it.
        If EntradaSaida_CheckBox.Checked Then
            EntradaSaida_CheckBox.ForeColor = Color.Blue
            EntradaSaida_CheckBox.Text = My.Resources.F28_TIT_ENTRADA
            corFundo = Color.Navy
            Text = My.Resources.F28_TIT_LANC_ENTRADA_ESTOQUE
            Nome_label.BackColor = Color.FromArgb(192, 255, 255)
        Else
            EntradaSaida_CheckBox.ForeColor = Color.Red
            EntradaSaida_CheckBox.Text = My.Resources.F28_TIT_SAIDA
            corFundo = Color.Maroon
            Text = My.Resources.F28_TIT_LANC_SAIDA_ESTOQUE
            Nome_label.BackColor = Color.FromArgb(255, 224, 192)
        End If
        Data_MaskedTextBox.ForeColor = corFundo
        Quantidade_TextBox.ForeColor = corFundo
        PrecoCusto_TextBox.ForeColor = corFundo
    End Sub

    Private Sub AtribuirDataTimePicker(ByVal Data As DateTime)
        Data_DateTimePicker.Value = Data
    End Sub

    Private Sub Data_DateTimePicker_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data_DateTimePicker.CloseUp
        ' Only closing the picker copies its value into the typed date field, which DadosOk later
        ' validates.
        Data_MaskedTextBox.Text = Data_DateTimePicker.Value.ToString
    End Sub

    Private Sub Label_Data_Click(sender As Object, e As EventArgs) Handles Label_Data.Click
        ' labal so funciona se tiver algum produto selecionado
        If m_IdProduto.Equals(-1) Then
            Exit Sub
        End If
        Data_MaskedTextBox.Text() = Now.ToString
        Quantidade_TextBox.Focus()
    End Sub

    Private Sub Codigo_TextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles Codigo_TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Enter on an empty code opens the search; with a code, the product's movements load
            ' only if ProdutoExiste accepts it.
            If CType(sender, TextBox).Text.Trim.Length = 0 Then
                Pesquisa_Button.PerformClick()
            Else
                If ProdutoExiste(Codigo_TextBox.Text) Then
                    LerDados(m_IdProduto)
                    Data_MaskedTextBox.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub Codigo_TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Codigo_TextBox.KeyPress
        '   So pode entrar numeros
        SoNumero(e.KeyChar, 0, "")
        '   retirar o beep do Windows
        TiraBeep(e)
    End Sub

    Private Sub AvancaCampo_KeyDown(sender As Object, e As KeyEventArgs) Handles Quantidade_TextBox.KeyDown, PrecoCusto_TextBox.KeyDown, Data_DateTimePicker.KeyDown, Data_MaskedTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus like Tab; suppressing the key press stops the Enter character from
            ' reaching the control.
            SendKeys.Send("{TAB}")
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    Private Sub Data_MaskedTextBox_Leave(sender As Object, e As EventArgs) Handles Data_MaskedTextBox.Leave
        ' A date typed without its time leaves the time part of the mask blank; that blank is
        ' filled with midnight. If the date part is also blank nothing changes.
        If Data_MaskedTextBox.Text.Contains("  :  :") AndAlso Not Data_MaskedTextBox.Text.Contains("  /  /  ") Then
            '   falta apenas o horário da data digitada
            Data_MaskedTextBox.Text = Data_MaskedTextBox.Text.Replace("  :  :", "00:00:00")
        End If
    End Sub

    Private Sub Quantidade_TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Quantidade_TextBox.KeyPress
        SoNumero(e.KeyChar, 1, "")
    End Sub

    Private Sub PrecoCusto_TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PrecoCusto_TextBox.KeyPress
        SoNumero(e.KeyChar, 1, "")
    End Sub

    Private Sub PrecoCusto_TextBox_Leave(sender As Object, e As EventArgs) Handles PrecoCusto_TextBox.Leave
        ' Price is reformatted by Mascara whenever the field loses focus.
        PrecoCusto_TextBox.Text = Mascara(PrecoCusto_TextBox.Text, 0, True, 0)
    End Sub

    Private Sub Fechar_Button_Click(sender As Object, e As EventArgs) Handles Fechar_Button.Click
        Me.Close()
    End Sub

    Private Sub LerDados(ByVal Id_Produto As Integer)

        Dim dt As DataTable
        Dim lvItem As ListViewItem
        Dim dr As DataRow
        Dim TotalGeral As Double
        Dim lvSoma As ListViewItem
        Try
            m_Cn.Open()
            TotalGeral = 0.0
            ' Movements are ordered by date and then Id, so the last row listed is the latest
            ' movement.
            Dim sSql As String = "SELECT l.*, p.Nome, u.Unidade FROM Lancamentos AS l INNER JOIN (Produtos AS p INNER JOIN Unidade_Medidas AS u ON p.Id_Un = u.Id_Un) ON p.Id_Produto = l.Id_Produto WHERE l.Id_Produto = @Id_Produto ORDER BY l.Data, l.Id"
            dt = GetDataTable(m_Cn, sSql, New Object() {"@Id_Produto", Id_Produto})
            ListView1.Items.Clear()
            For Each dr In dt.Rows
                lvItem = New ListViewItem(dr("Data").ToString, 0)
                lvItem.SubItems.Add(dr("Nome").ToString)
                lvItem.SubItems.Add(dr("Unidade").ToString)
                lvItem.SubItems.Add(MascaraQuantidade(dr("Quantidade"), m_MascaraQuantidade))
                lvItem.SubItems.Add(Mascara(dr("Preco"), 0, True, 0))
                ' Each row keeps its Lancamentos Id in Tag for LerRegistro.
                lvItem.Tag = dr("Id")
                ListView1.Items.Add(lvItem)
                ' Exits are stored as negative quantities by TransfereRow, so this sum is the net
                ' balance, e.g. +10 and -3 give 7.
                TotalGeral += CToDbl(dr("Quantidade"))
            Next
            ' A net total of exactly zero adds no summary rows.
            If TotalGeral <> 0 Then
                ' Somar o saldo
                lvSoma = New ListViewItem("", 0)
                lvSoma.SubItems.Add("")
                lvSoma.SubItems.Add("")
                lvSoma.SubItems.Add("-------------")
                ' Tag -1 marks the separator and total rows so LerRegistro ignores clicks on them.
                lvSoma.Tag = -1
                ListView1.Items.Add(lvSoma)
                lvSoma = New ListViewItem("", 0)
                lvSoma.SubItems.Add("")
                lvSoma.SubItems.Add(My.Resources.F28_TIT_SOMA)
                lvSoma.SubItems.Add(MascaraQuantidade(TotalGeral, m_MascaraQuantidade))
                lvSoma.Tag = -1
                ListView1.Items.Add(lvSoma)
            End If
            ' liberar memoria
            dt.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmLancEntradaEstoque.LerDados")
        Finally
            ' Runs even after an error: the connection is closed, the edit fields reset to insert
            ' mode and the list scrolls to its last row.
            m_Cn.Close()
            ' Limpar campos
            LimpaCampos()
            ' Rola ListView1 para a ultma linha
            Dim iCount As Integer = ListView1.Items.Count - 1
            If iCount > -1 Then
                ListView1.Items(iCount).EnsureVisible()
            End If
        End Try
    End Sub

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        If ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        LerRegistro(CInt(ListView1.SelectedItems(0).Tag))
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ListView1_Click(ListView1, New EventArgs)
        End If
    End Sub

    Private Sub ListView1_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        Dim idx As Integer = e.ColumnIndex
        '   testar a primeira coluna
        If idx = 0 Then
            Dim width As Integer = ListView1.Columns(idx).Width
            ' Widening the date column past 145 shrinks the name column by the same amount from
            ' 340, e.g. a width of 165 gives 320.
            If width > 145 Then
                ListView1.Columns(1).Width = 340 - (width - 145)
            End If
        End If
    End Sub

    Private Sub LerRegistro(ByVal Id As Integer)
        ' Summary rows carry -1 and open nothing.
        If Id = -1 Then
            Exit Sub
        End If
        If m_DataTable.Rows.Count > 0 Then
            Try
                ' Before switching rows, the values in the edit fields are copied into the row
                ' currently shown, so an unsaved edit stays in the cache.
                TransfereDados(m_Index)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmLancEntradaEstoque.LerRegistro 0")
            End Try
            m_Index = FindInPrimaryKeyColumn(m_DataTable, Id)
        End If
        ' Row not in the cache: it is read from the database into m_DataTable and the column rules
        ' and key are set again before it is looked up.
        If m_Index = -1 Then
            Try
                m_Cn.Open()
                Dim sSql As String = "SELECT * FROM Lancamentos WHERE Id = @Id"
                GetDataTable(m_DataTable, m_Cn, sSql, New Object() {"@Id", Id})
                ' fazer apenas durante a 1a. consulta
                With m_DataTable
                    .Columns("Id").AutoIncrement = True
                    .Columns("Id").AutoIncrementSeed = 1
                    .Columns("Id").AutoIncrementStep = 1
                    .Columns("Data").AllowDBNull = False
                    .Columns("Quantidade").AllowDBNull = False
                    .Columns("Preco").AllowDBNull = False
                End With
                DefinePrimaryKey(m_DataTable, oPrimaryKey)
                m_Index = FindInPrimaryKeyColumn(m_DataTable, Id)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmLancEntradaEstoque.LerRegistro 1")
            Finally
                m_Cn.Close()
            End Try
        End If
        If m_Index > -1 Then
            Try
                With m_DataTable.Rows(m_Index)
                    Data_MaskedTextBox.Text = .Field(Of Date)("Data").ToString
                    PrecoCusto_TextBox.Text = Mascara(.Item("Preco"), 0, True, 0)
                    Dim iQte As Double = CToDbl(.Item("Quantidade"))
                    ' Sign of the stored quantity selects entry or exit; the field shows the
                    ' absolute value, and TransfereRow restores the sign on save.
                    If iQte >= 0 Then
                        EntradaSaida_CheckBox.Checked = True
                    Else
                        EntradaSaida_CheckBox.Checked = False
                    End If
                    Quantidade_TextBox.Text = MascaraQuantidade(Math.Abs(iQte), m_MascaraQuantidade)
                    AtribuirDataTimePicker(.Field(Of Date)("Data"))
                End With
                ' Switches the buttons to edit mode (Save, Delete, Cancel).
                AtivaBotoes(True)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmLancEntradaEstoque.LerRegistro 2")
            End Try
        End If
    End Sub

    Private Sub Incluir_Button_Click(sender As Object, e As EventArgs) Handles Incluir_Button.Click
        If Not DadosOk() Then
            Exit Sub
        End If
        Try
            ' Incluir o registo no DataTable
            With m_DataTable
                ' NewRow relies on the columns and key set up by LerRegistro during Load.
                Dim row As DataRow = .NewRow
                ' Gravar dados no datatable
                TransfereRow(row)
                ' Incluir no DataTable
                .Rows.Add(row)
                ' Salvar Alteracoes do DataTable
                SalvaDataTable()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmLancEntradaEstoque.Incluir_Button_Click")
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Added, modified and deleted rows are sent as separate batches, each with its own command,
    ''' and after each batch AtualizaSaldoEstoque is given the affected rows to adjust the stock
    ''' balance.
    ''' </summary>
    Private Sub SalvaDataTable()
        Try
            m_Cn.Open()
            ' Salva os registros adicionados
            If DataTableHasChanges(m_DataTable, DataRowState.Added) Then
                Dim dtInsert As New DataTable
                dtInsert = m_DataTable.GetChanges(DataRowState.Added)
                m_DataAdapter.InsertCommand = ComandBuilder(m_Cn, dtInsert, kNomeTabela, xInsert, oPrimaryKey, oPrimaryKey)
                m_DataAdapter.Update(dtInsert)
                AtualizaSaldoEstoque(m_Cn, dtInsert, dtInsert, DataRowState.Added)
                dtInsert.Dispose()
            End If
            ' Salvar os registros modificados
            If DataTableHasChanges(m_DataTable, DataRowState.Modified) Then
                Dim dtUpdate As New DataTable
                dtUpdate = m_DataTable.GetChanges(DataRowState.Modified)
                Dim dtOrigUpdate As New DataTable
                ' Copied before Update, because Update accepts the changes on dtUpdate and its
                ' original values are lost; RejectChanges on the copy turns it back into the
                ' values before the edit.
                dtOrigUpdate = dtUpdate.Copy
                m_DataAdapter.UpdateCommand = ComandBuilder(m_Cn, dtUpdate, kNomeTabela, xUpdate, oPrimaryKey, oPrimaryKey)
                m_DataAdapter.Update(dtUpdate)
                dtOrigUpdate.RejectChanges()
                AtualizaSaldoEstoque(m_Cn, dtUpdate, dtOrigUpdate, DataRowState.Modified)
                dtUpdate.Dispose()
                dtOrigUpdate.Dispose()
            End If
            ' Salvar os registros excluidos
            If DataTableHasChanges(m_DataTable, DataRowState.Deleted) Then
                Dim dtDelete As DataTable = m_DataTable.GetChanges(DataRowState.Deleted)
                Dim dtOrigDelete As New DataTable
                ' Values of deleted rows cannot be read; RejectChanges on the copy restores them
                ' so AtualizaSaldoEstoque can see what was removed.
                dtOrigDelete = dtDelete.Copy
                m_DataAdapter.DeleteCommand = ComandBuilder(m_Cn, dtDelete, kNomeTabela, xDelete, oPrimaryKey, oPrimaryKey)
                m_DataAdapter.Update(dtDelete)
                dtOrigDelete.RejectChanges()
                AtualizaSaldoEstoque(m_Cn, dtDelete, dtOrigDelete, DataRowState.Deleted)
                dtDelete.Dispose()
                dtOrigDelete.Dispose()
            End If
            ' Marks the cache as saved so the same changes are not sent again by a later save.
            m_DataTable.AcceptChanges()
            ' Closed before LerDados and ProdutoExiste because each of them opens the connection
            ' itself.
            m_Cn.Close()
            LerDados(m_IdProduto)
            ' Reloads the product so the balance label shows the stock after the update.
            ProdutoExiste(m_IdProduto.ToString)
            LimpaCampos()
            Codigo_TextBox.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmLancEntradaEstoque.SalvaDataTable")
        Finally
            If m_Cn.State = ConnectionState.Open Then
                m_Cn.Close()
            End If
        End Try
    End Sub

    Private Function DadosOk() As Boolean
        ' Result stays False unless a branch below sets it; each failing check shows a message and
        ' moves focus to the field at fault.
        DadosOk = False
        If m_IdProduto.Equals(-1) Then
            MessageBox.Show(My.Resources.F28_MSG_PROD_NAO_CADASTRADO)
            Codigo_TextBox.Focus()
            Exit Function
        End If
        Dim data As Date
        Try
            ' Any text CDate cannot convert, including a blank field, is rejected here.
            data = CDate(Data_MaskedTextBox.Text)
        Catch ex As Exception
            MessageBox.Show(My.Resources.ALL_MSG_DATA_INVALIDA, My.Resources.ALL_TIT_DATA)
            Data_MaskedTextBox.Focus()
            Exit Function
        End Try
        If Not IsNumeric(Quantidade_TextBox.Text) Then
            MessageBox.Show(My.Resources.F28_MSG_QUANTIDADE_INVALIDA, My.Resources.ALL_TIT_QUANTIDADE)
            Quantidade_TextBox.Focus()
        ElseIf EntradaSaida_CheckBox.Checked AndAlso Not IsNumeric(PrecoCusto_TextBox.Text) Then
            MessageBox.Show(My.Resources.F28_MSG_PRECO_CUSTO_INVALIDO, My.Resources.F28_TIT_PRECO_CUSTO)
            PrecoCusto_TextBox.Focus()
        ElseIf Not EntradaSaida_CheckBox.Checked AndAlso Not IsNumeric(PrecoCusto_TextBox.Text) Then
            PrecoCusto_TextBox.Text = "0"
            DadosOk = True
        Else
            DadosOk = True
        End If
    End Function

    Private Sub TransfereRow(ByRef row As DataRow)
        row("Id_Produto") = m_IdProduto
        row("Data") = Data_MaskedTextBox.Text
        ' The typed sign is dropped; the checkbox alone decides the sign, e.g. 5 as an exit is
        ' stored as -5 with Tipo 2.
        Dim iQte As Double = CDbl(Math.Abs(CToDec(Quantidade_TextBox.Text)))
        If EntradaSaida_CheckBox.Checked Then
            row("Tipo") = 1
        Else
            iQte = -iQte
            row("Tipo") = 2
        End If
        ' Price is always stored without a sign, for entries and exits alike.
        row("Preco") = Math.Abs(CToDec(PrecoCusto_TextBox.Text))
        row("Quantidade") = iQte
        row("Controle") = "."
    End Sub

    Private Sub Salvar_Button_Click(sender As Object, e As EventArgs) Handles Salvar_Button.Click
        If DadosOk() Then
            ' Writes the edited fields into the cached row, marking it Modified for
            ' SalvaDataTable.
            TransfereDados(m_Index)
            SalvaDataTable()
        End If
    End Sub

    Private Sub Cancelar_Button_Click(sender As Object, e As EventArgs) Handles Cancelar_Button.Click
        LimpaCampos()
    End Sub

    Private Sub TransfereDados(ByVal idx As Integer)
        If idx > -1 Then
            ' Works on the row at m_Index whenever the passed index is not -1.
            TransfereRow(m_DataTable.Rows(m_Index))
        End If
    End Sub

    Private Sub LimpaCampos()
        Try
            m_DataTable.Clear()
        Catch ex As Exception
        End Try

        ' Back to insert mode; setting Checked to True can also fire InverteCheckBox and restore
        ' the entry colors.
        m_Index = -1
        Data_MaskedTextBox.Text = String.Empty
        Quantidade_TextBox.Text = String.Empty
        PrecoCusto_TextBox.Text = String.Empty
        EntradaSaida_CheckBox.Checked = True
        AtivaBotoes(False)
    End Sub

    ''' <summary>
    ''' Edit-mode buttons and insert-mode buttons are always shown opposite to each other.
    ''' </summary>
    Private Sub AtivaBotoes(ByVal bVal As Boolean)
        Salvar_Button.Visible = bVal
        Excluir_Button.Visible = bVal
        Cancelar_Button.Visible = bVal
        ModoAlteracao_Label.Visible = bVal
        Incluir_Button.Visible = Not bVal
        Fechar_Button.Visible = Not bVal
    End Sub

    Private Sub Excluir_Button_Click(sender As Object, e As EventArgs) Handles Excluir_Button.Click
        ' Confirmation defaults to No; only an explicit Yes deletes.
        If Not MessageBox.Show(My.Resources.F28_MSG_CONF_EXCL_PROD_SELEC & Space(1) & Quantidade_TextBox.Text, My.Resources.ALL_TIT_EXCLUSAO, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        ' Excluir a linha do datatable
        m_DataTable.Rows(m_Index).Delete()
        ' Salvar a exclusão
        SalvaDataTable()
    End Sub

    Private Sub Pesquisa_Button_Click(sender As Object, e As EventArgs) Handles Pesquisa_Button.Click
        On Error Resume Next
        Dim oPesquisa As New PesquisaProduto
        If oPesquisa.AbrePesquisa Then
            m_IdProduto = oPesquisa.Id_Produto
            Nome_label.Text = oPesquisa.NomeProduto
            Codigo_TextBox.Text = m_IdProduto.ToString
            Codigo_TextBox.Focus()
            ' The simulated Enter reaches Codigo_TextBox_KeyDown with a non-empty code, which
            ' checks the product and loads its movements.
            SendKeys.Send("{ENTER}")
        End If
        oPesquisa = Nothing
    End Sub

    Private Function ProdutoExiste(ByVal Id_Produto As String) As Boolean
        ProdutoExiste = False
        ' An empty code returns False and leaves the current product, name and balance as they
        ' are.
        If Id_Produto.Trim.Length = 0 Then
            Exit Function
        End If
        Try
            m_Cn.Open()
            Dim dt As DataTable
            ' Only active products that have stock control enabled are accepted.
            Dim sSql As String = "SELECT Id_Produto, Nome, Estoque FROM Produtos WHERE (Desativado = 0 AND ControlarEstoque AND Id_Produto = @Id_Produto)"
            dt = GetDataTable(m_Cn, sSql, New Object() {"@Id_Produto", Id_Produto})
            If dt.Rows.Count > 0 Then
                Nome_label.Text = dt.Rows(0).Field(Of String)("Nome")
                m_IdProduto = dt.Rows(0).Field(Of Integer)("Id_Produto")
                SaldoAtual_Label.Text = MascaraQuantidade(dt.Rows(0).Item("Estoque"), m_MascaraQuantidade)
                ProdutoExiste = True
            Else
                Nome_label.Text = My.Resources.F28_MSG_PROD_NAO_CADASTRADO
                SaldoAtual_Label.Text = ""
                ' An unknown code clears the selection, which blocks saving and the date shortcut
                ' until a valid product is chosen.
                m_IdProduto = -1
            End If
            dt.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmLancEntradaEstoque.ProdutoExiste")
        Finally
            m_Cn.Close()
        End Try
    End Function

    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Sorting state is kept in m_SortingColumn between clicks.
        SortListView.Sort(ListView1, m_SortingColumn, e.Column)
    End Sub
End Class
