''' <summary>
''' Shared database routines over an OleDb connection that total, move, purge and recompute rows in
''' Comanda, ComandaFechada, ContaCorrente, Clientes, Produtos and Lancamentos. The purge routine
''' derives cutoff dates from Parametros and calls AtualizaSaldoAnteriorProdutos to fold older stock
''' movements into Produtos.SaldoAnterior before deleting those rows, so that call must stay ahead
''' of the deletes. The account routines rebuild running balances in ContaCorrente or totals in
''' Clientes, and AtualizaSaldoEstoque applies edited stock rows to Produtos.Estoque and PrecoCusto.
''' Reads and single statements go through Oper_Dados, and DataTables are written back with
''' SalvaDados.SalvaDataTable. Several routines set Cursor.Current and show MessageBox, so they
''' expect to run on the UI thread.
''' </summary>
Public Class Oper_Registros

#Region "Comanda"


    ''' <summary>
    ''' Totals the quantity of one product still in Comanda, leaving out rows whose Controle is '*',
    ''' which are the rows TransfRegCmdExcluidos later moves out. With no matching rows, SUM still
    ''' yields one row with a null Soma, and that value is passed to Converte.CToDbl.
    ''' </summary>
    Public Shared Function QuantidadeProdutoComanda(ByRef cn As OleDb.OleDbConnection, ByVal Id_Produto As Integer) As Double
        Dim dr As OleDb.OleDbDataReader
        Dim resultado As Double = 0

        Dim strSQL As String = "SELECT SUM(Quantidade) AS Soma FROM Comanda WHERE (Controle <> '*' AND Id_Produto = @Id_Produto)"
        dr = Oper_Dados.GetDataReader(cn, strSQL, "@Id_Produto", Id_Produto)

        If dr.Read Then
            resultado = Converte.CToDbl(dr(0))
        End If
        dr.Close()

        ' Rounds to three decimals, so a sum of 1.23456 comes back as 1.235.
        resultado = Math.Round(resultado, 3)
        Return resultado
    End Function

    ''' <summary>
    ''' Transfere registros excluídos de Comanda para ComandaFechada
    ''' </summary>
    ''' <param name="cn"></param>
    ''' <remarks></remarks>
    Public Shared Sub TransfRegCmdExcluidos(ByRef cn As OleDb.OleDbConnection, Optional ByVal iOrigem As Integer = 0)
        ' Moves Comanda rows marked '*' into ComandaFechada and then removes them from Comanda.
        ' The cursor is reset after the Try, and because exceptions are caught here it is reset on
        ' failure too.
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim strSQL As String

            ' By default only rows whose account in Contas is closed are moved. iOrigem = 1 drops
            ' that filter, so every '*' row with a matching account moves.
            Dim sWhere As String = " AND ca.Aberta = False"

            If iOrigem = 1 Then
                sWhere = String.Empty
            End If

            ' cm.Id is stored as Id_Comanda, DataEncerramento is the time of the move, and the
            ' account's NumeroCupom is stored negated, so cupom 125 becomes -125. The inner join
            ' skips '*' rows with no matching account.
            strSQL = String.Format("INSERT INTO ComandaFechada (Id_Comanda, Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data, Id_Garcom, NumeroPedido, TaxaServico, DataEncerramento, NumeroCupom, Id_Usuario, Id_Computador) " & _
                                   "SELECT cm.Id, cm.Controle, cm.Id_Conta, cm.Id_Produto, cm.Quantidade, cm.Preco, cm.Data, cm.Id_Garcom, cm.NumeroPedido, cm.TaxaServico, Now, (ca.NumeroCupom * -1), cm.Id_Usuario, cm.Id_Computador " & _
                                   "FROM Comanda AS cm INNER JOIN Contas AS ca ON cm.Id_Conta = ca.Id_Conta " & _
                                   "WHERE (cm.Controle = '*'{0})", sWhere)

            ' The value returned by ExecutaSQL is taken as the number of rows inserted. Comanda is
            ' changed only when it is positive.
            Dim TotRegInseridos As Integer = Oper_Dados.ExecutaSQL(cn, strSQL)

            If TotRegInseridos > 0 Then

                ' Re-marks from '*' to '$' exactly the rows the insert selected, using the same
                ' join and filter, so the delete below removes only copied rows. Any Comanda row
                ' that already had Controle '$' would be deleted as well.
                strSQL = String.Format("UPDATE Comanda AS cm INNER JOIN Contas AS ca ON cm.Id_Conta = ca.Id_Conta " & _
                                       "SET cm.Controle = '$' " & _
                                       "WHERE cm.Controle = '*'{0}", sWhere)
                Oper_Dados.ExecutaSQL(cn, strSQL)

                strSQL = "DELETE FROM Comanda WHERE Controle = '$'"

                Oper_Dados.ExecutaSQL(cn, strSQL)

            End If

        Catch ex As Exception
            ' Errors are shown but not rethrown, so callers cannot tell whether the move finished.
            MessageBox.Show(ex.Message, "TransfRegCmdExcluidos ")
        End Try

        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "Registros Antigos"

    Public Shared Sub ExcluiRegistrosAntigos(cn As OleDb.OleDbConnection, Id_Comanda As Integer, Optional Confirmar As Boolean = False)
        Dim DataBase As Date = Today()
        ' If Parametros has no row with Id 1, these limits keep Date's default value, and every
        ' Data < limit delete below then matches nothing.
        Dim DataLimiteCmd, DataLimiteFaturamento, DataLimiteLancEntrada As Date
        Dim strSQL, MensConfirmar As String
        Dim result As DialogResult
        Dim QuantDiasManter As Integer = 390
        Dim dr As OleDb.OleDbDataReader = Nothing

        '(Alteração ex exclusão dos X últimos registros para os Y dias de Comanda e Faturamento 22/01/2012 -> usar par QuantDiasManter
        strSQL = "SELECT TOP 1 Data FROM ComandaFechada WHERE Id_Comanda <> @Id_Comanda ORDER BY Id_Comanda DESC"
        ' The base date is the Data of the ComandaFechada row with the highest Id_Comanda other
        ' than the one passed in. Retention is therefore counted back from the last closed
        ' activity rather than from today.
        dr = Oper_Dados.GetDataReader(cn, strSQL, "@Id_Comanda", Id_Comanda)

        If dr.Read Then
            Try
                DataBase = CDate(dr("Data"))
                ' The ToShortDateString round trip drops the time of day. A future date is capped
                ' to today, and any conversion failure also falls back to today.
                DataBase = CDate(DataBase.ToShortDateString)
                If DataBase > Today() Then
                    DataBase = Today()
                End If

            Catch ex As Exception
                'se der algum erro, não importa - o base já está com hoje
                DataBase = Today()
            End Try
        End If
        dr.Close()

        ' Each retention period is floored at 50 days. For example, a QuantDiasManterCmd of 30
        ' becomes 50, and with 120 the command limit is DataBase minus 120 days, so closed rows
        ' dated before that are deleted.
        strSQL = "SELECT QuantDiasManterCmd, QuantDiasManterFatur, QuantDiasManterLancEntrada FROM Parametros WHERE Id = 1"
        dr = Oper_Dados.GetDataReader(cn, strSQL)
        If dr.Read Then
            QuantDiasManter = Converte.CToInt(dr("QuantDiasManterCmd"), 0)

            'numero mínimo permitido com o intuito de evitar que o usuário defina valor errado - erro humano - e a exclusão seja de todas as comandas fechadas, inclusive as recentes
            If QuantDiasManter < 50 Then
                QuantDiasManter = 50
            End If

            DataLimiteCmd = DateAdd(DateInterval.Day, -QuantDiasManter, DataBase)

            'Faturamento

            QuantDiasManter = Converte.CToInt(dr("QuantDiasManterFatur"), 0)

            'numero mínimo permitido
            If QuantDiasManter < 50 Then
                QuantDiasManter = 50
            End If

            DataLimiteFaturamento = DateAdd(DateInterval.Day, -QuantDiasManter, DataBase)

            'Lançamentos de Entrada e SAÍDA
            QuantDiasManter = Converte.CToInt(dr("QuantDiasManterLancEntrada"), 0)

            'numero mínimo permitido
            If QuantDiasManter < 50 Then
                QuantDiasManter = 50
            End If

            DataLimiteLancEntrada = DateAdd(DateInterval.Day, -QuantDiasManter, DataBase)

        End If
        dr.Close()

        ' The confirmation shows all three limits, and No is the default button. Answering No sets
        ' CtrleExclRegistrosOld and returns before anything is deleted or recomputed.
        If Confirmar Then
            MensConfirmar = String.Format("Confirme a exclusão de registros antigos de comanda até a data limite: {0}" & vbCrLf &
                                "e a exclusão da tabela de faturamento até a data limite: {1}" & vbCrLf &
                                "e a exclusão dos lançamentos de entrada até a data limite: {2}.",
                                DataLimiteCmd.ToShortDateString, DataLimiteFaturamento.ToShortDateString, DataLimiteLancEntrada.ToShortDateString)
            result = MessageBox.Show(MensConfirmar, "Limpeza Registros Antigos",
                                      MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If result = Windows.Forms.DialogResult.No Then
                'avisa que não quer excluir os registros para não aprecer novamente até o evento AlterarParametros
                strSQL = "UPDATE Parametros SET CtrleExclRegistrosOld = True WHERE Id = 1"
                Oper_Dados.ExecutaSQL(cn, strSQL)
                Exit Sub

            End If
        End If

        Cursor.Current = Cursors.WaitCursor

        m_Inicial.MensStatusBar("Aguarde, Processando Limpeza dos Registros Antigos!")

        ' Lancamentos must be purged exactly up to DataLimiteCmd. AtualizaSaldoAnteriorProdutos
        ' folds every entry before DataLimiteCmd into SaldoAnterior, so an entry kept past that
        ' point would be counted twice.
        If DataLimiteLancEntrada <> DataLimiteCmd Then
            DataLimiteLancEntrada = DataLimiteCmd
        End If

        'excluir os Lançamentos de Estoque e acertar o saldo anterior, antes de excluir Comanda e Faturamento, por causa da tabela ComandaFechada
        'Caso não tenha comanda no lançamento com a data limite, incluir tmb Lanc de Estoque e os itens com ControlarEstoque True
        AtualizaSaldoAnteriorProdutos(cn, DataLimiteCmd)

        ' One command is reused for all four deletes. Its single @DataLimite parameter is added
        ' once, and only its Value changes between statements.
        Dim cmd As New OleDb.OleDbCommand

        Try

            cmd.Connection = cn

            'Apagar Comanda fechada
            strSQL = "DELETE FROM ComandaFechada WHERE Data < @DataLimite"

            cmd.Parameters.Add("@DataLimite", OleDb.OleDbType.DBDate, 8, "Data").Value = DataLimiteCmd

            Oper_Dados.ExecutaSQL(cmd, strSQL, True)

            'Apagar Faturamento
            strSQL = "DELETE FROM Faturamento WHERE Data < @DataLimite"

            ' Faturamento and TaxaServico both use the billing limit, while ComandaFechada and
            ' Lancamentos use the command limit.
            cmd.Parameters("@DataLimite").Value = DataLimiteFaturamento

            Oper_Dados.ExecutaSQL(cmd, strSQL, True)

            strSQL = "DELETE FROM TaxaServico WHERE Data < @DataLimite"

            cmd.Parameters("@DataLimite").Value = DataLimiteFaturamento

            Oper_Dados.ExecutaSQL(cmd, strSQL, True)

            'Apagar os Lançamentos de Entrada e SAÍDA

            strSQL = "DELETE FROM Lancamentos WHERE Data < @DataLimite"

            cmd.Parameters("@DataLimite").Value = DataLimiteLancEntrada

            Oper_Dados.ExecutaSQL(cmd, strSQL, True)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try

        ' Sets the same flag as declining the confirmation, so both outcomes leave Parametros in
        ' the same state.
        strSQL = "UPDATE Parametros SET CtrleExclRegistrosOld = True Where Id = 1"

        Oper_Dados.ExecutaSQL(cn, strSQL)

        Cursor.Current = Cursors.Default

        m_Inicial.MensStatusBar("Limpeza de registros antigos processada")

        If Confirmar Then
            MessageBox.Show("Ok, limpeza dos registros antigos processada!", "Limpeza de registros")
        End If

    End Sub

    ''' <summary>
    ''' Works in two passes. The first adds each stock-controlled product's Lancamentos quantities
    ''' dated before the limit to SaldoAnterior. The second subtracts its ComandaFechada quantities
    ''' before the limit, leaving out '*' rows. For example, a SaldoAnterior of 10 with entries of
    ''' +20 and -3 becomes 27, and 5 units sold then bring it to 22. Each pass has its own Try, so a
    ''' failure in the first is shown and the second still runs.
    ''' </summary>
    Private Shared Sub AtualizaSaldoAnteriorProdutos(cn As OleDb.OleDbConnection, DataLimite As Date)
        Dim dtLanc As New DataTable
        Dim dtProd As New DataTable
        Dim strSQL As String
        Dim indLanc As Integer

        Try

            strSQL = "SELECT Id_Produto, SUM(Quantidade) AS QuantProd FROM Lancamentos WHERE Data < @DataLimite GROUP BY Id_Produto"

            dtLanc = Oper_Dados.GetDataTable(cn, strSQL, "@DataLimite", DataLimite)

            ' The key lets FindInPrimaryKeyColumn look up each product's summed quantity.
            dtLanc.PrimaryKey = New DataColumn() {dtLanc.Columns("Id_Produto")}

            ' Only products with ControlarEstoque set that actually have entries before the limit
            ' are loaded. Other products keep their SaldoAnterior.
            strSQL = "SELECT Id_Produto, SaldoAnterior FROM Produtos WHERE ControlarEstoque AND Id_Produto IN (Select Distinct Id_Produto From Lancamentos Where Data < @DataLimite)"

            dtProd = Oper_Dados.GetDataTable(cn, strSQL, "@DataLimite", DataLimite)
            dtProd.PrimaryKey = New DataColumn() {dtProd.Columns("Id_Produto")}
            indLanc = -1
            For Each rowProd As DataRow In dtProd.Rows

                indLanc = Oper_Dados.FindInPrimaryKeyColumn(dtLanc, rowProd("Id_Produto"))
                If indLanc > -1 Then
                    ' Field(Of Double) cannot read a null SaldoAnterior or QuantProd. A null
                    ' throws, and the Catch ends the whole pass before anything is saved.
                    rowProd("SaldoAnterior") = rowProd.Field(Of Double)("SaldoAnterior") + dtLanc.Rows(indLanc).Field(Of Double)("QuantProd")
                End If
            Next

            SalvaDados.SalvaDataTable(cn, dtProd, "Produtos")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "AtualizaSaldoAnteriorProdutos 1")
        Finally
            ' Clears both tables before they are reassigned for the second pass.
            dtLanc.Clear()
            dtProd.Clear()
        End Try

        Try

            strSQL = "SELECT Id_Produto, SUM(Quantidade) AS QuantProd FROM ComandaFechada WHERE (Controle <> '*' AND Data < @DataLimite) GROUP BY Id_Produto"

            dtLanc = Oper_Dados.GetDataTable(cn, strSQL, "@DataLimite", DataLimite)
            dtLanc.PrimaryKey = New DataColumn() {dtLanc.Columns("Id_Produto")}

            strSQL = "SELECT Id_Produto, SaldoAnterior FROM Produtos WHERE ControlarEstoque AND Id_Produto IN (Select Distinct Id_Produto From ComandaFechada Where Controle <> '*' And Data < @DataLimite)"

            dtProd = Oper_Dados.GetDataTable(cn, strSQL, "@DataLimite", DataLimite)
            dtProd.PrimaryKey = New DataColumn() {dtProd.Columns("Id_Produto")}

            indLanc = -1
            For Each rowProd As DataRow In dtProd.Rows

                indLanc = Oper_Dados.FindInPrimaryKeyColumn(dtLanc, rowProd("Id_Produto"))
                If indLanc > -1 Then
                    rowProd("SaldoAnterior") = rowProd.Field(Of Double)("SaldoAnterior") - dtLanc.Rows(indLanc).Field(Of Double)("QuantProd")
                End If
            Next

            SalvaDados.SalvaDataTable(cn, dtProd, "Produtos")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "AtualizaSaldoAnteriorProdutos 2")
        Finally

            dtLanc.Dispose()
            dtProd.Dispose()

        End Try

    End Sub

#End Region

#Region "Funcionário"


    ''' <summary>
    ''' For each distinct Id_Cliente in dt, reloads that client's ContaCorrente rows in Data, Id
    ''' order and writes a running Saldo. For example, Valor 100, -30 and 50 give Saldo 100, 70 and
    ''' 120. All clients' rows are merged into one table and saved in a single call keyed on Id.
    ''' </summary>
    Public Shared Sub AtualizaSaldoCC(ByRef cn As OleDb.OleDbConnection, ByRef dt As DataTable)
        Dim ViewCliente As New DataView(dt)
        Dim dtClientes As DataTable = ViewCliente.ToTable(True, "Id_Cliente")
        Dim vbKeys() As String = {"Id"}
        Dim dtCCorrrente As New DataTable
        Dim dtTotCCorr As New DataTable
        Dim SaldoCC As Decimal = 0
        Dim strSQL As String = "SELECT Id, Id_Cliente, Valor, Saldo FROM ContaCorrente WHERE Id_Cliente = @Id_Cliente ORDER BY Data, Id"

        For Each rowCliente As DataRow In dtClientes.Rows

            dtCCorrrente = Oper_Dados.GetDataTable(cn, strSQL, "@Id_Cliente", rowCliente("Id_Cliente"))

            ' The running total restarts for every client because each query returns only that
            ' client's rows.
            SaldoCC = 0

            For Each rowCCorrente As DataRow In dtCCorrrente.Rows
                SaldoCC = SaldoCC + rowCCorrente.Field(Of Decimal)("Valor")
                rowCCorrente("Saldo") = SaldoCC
            Next

            ' Merge copies the rows with their modified state into the accumulating table before
            ' the per-client table is cleared.
            dtTotCCorr.Merge(dtCCorrrente)
            dtCCorrrente.Clear()

        Next

        dtCCorrrente.Dispose()

        SalvaDados.SalvaDataTable(cn, dtTotCCorr, "ContaCorrente", Nothing, vbKeys, vbKeys)

        dtTotCCorr.Dispose()

    End Sub

    ''' <summary>
    ''' Preencher o saldo em todos os regs. da tabela ContaCorrente (devido alteração na estrutura)
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub AtualizaSaldosTodoCC(Optional ByRef cn As OleDb.OleDbConnection = Nothing, Optional ByVal ApresentaMensagem As Boolean = True)
        ' fechaConexao records whether this routine opened the connection, so it closes only a
        ' connection it opened itself.
        Dim fechaConexao As Boolean = False
        Try
            Cursor.Current = Cursors.WaitCursor

            If cn Is Nothing OrElse cn.State <> ConnectionState.Open Then
                If Conexao.AbreConexaoBancoDados(cn, True) = True Then
                    fechaConexao = True
                Else
                    ' The empty message makes the Catch skip its MessageBox, so a failed open ends
                    ' the routine without a message from this code.
                    Throw New Exception(String.Empty)
                End If
            End If

            Dim strSQL As String
            Dim dtCC As DataTable
            Dim IdClienteAtual As Integer
            Dim vbKeys() As String = New String() {"Id"}

            ' Ordering by Id_Cliente first lets the loop restart Saldo whenever the client
            ' changes, and Data, Id gives the order within each client.
            strSQL = "SELECT Id, Id_Cliente, Valor, Saldo FROM ContaCorrente ORDER BY Id_Cliente, Data, Id"

            dtCC = Oper_Dados.GetDataTable(cn, strSQL)
            IdClienteAtual = -1
            Dim Saldo As Decimal = 0

            For Each row As DataRow In dtCC.Rows
                If IdClienteAtual <> row.Field(Of Integer)("Id_Cliente") Then
                    Saldo = 0
                    IdClienteAtual = row.Field(Of Integer)("Id_Cliente")
                End If
                ' A Valor that cannot be read as Decimal, such as a null, is set to 0 in the row
                ' and adds nothing to the balance.
                Try
                    Saldo = Saldo + row.Field(Of Decimal)("Valor")
                Catch ex As Exception
                    row("Valor") = 0
                End Try
                row("Saldo") = Saldo
            Next

            SalvaDados.SalvaDataTable(cn, dtCC, "ContaCorrente", Nothing, vbKeys, vbKeys)

            dtCC.Dispose()

            ' Sets the Parametros flag AtualizarSaldoCC once the balances have been saved.
            strSQL = "UPDATE Parametros SET AtualizarSaldoCC = True WHERE Id = 1"
            Oper_Dados.ExecutaSQL(cn, strSQL)

            If fechaConexao Then
                cn.Close()
                cn.Dispose()
            End If

            Cursor.Current = Cursors.Default

            If ApresentaMensagem Then
                MessageBox.Show("Ok, os saldos do contas correntes foram atualizados!", "Saldo Conta Corrente", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            If fechaConexao Then
                cn.Close()
                cn.Dispose()
            End If
            If ex.Message <> String.Empty Then
                MessageBox.Show(ex.Message, "Oper_Registros.AtualizaSaldosCC")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Transfere saldo para campo em Clientes, o que não é desejável, mas evitar erros
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub TransfereSaldoCCorrente()
        ' Opens and closes its own connection. Nothing runs if the open fails.
        Dim cn As OleDb.OleDbConnection = Nothing

        Cursor.Current = Cursors.WaitCursor

        If Conexao.AbreConexaoBancoDados(cn, True) Then
            Try
                Dim dtClientes As DataTable
                Dim strSql As String
                Dim vbKeys() As Object
                Try

                    'zerar o saldo no Cliente para refazer o cálculo
                    strSql = "UPDATE Clientes SET Saldo = 0"
                    ' Zeroing every client first means a client with no ContaCorrente rows ends at
                    ' 0, since only clients returned by the SUM query are written.
                    Oper_Dados.ExecutaSQL(cn, strSql)

                    strSql = "SELECT Id_Cliente, SUM(Valor) AS Saldo FROM ContaCorrente GROUP BY Id_Cliente ORDER BY Id_Cliente"
                    dtClientes = Oper_Dados.GetDataTable(cn, strSql)

                    For Each rowClien As DataRow In dtClientes.Rows
                        ' Rows loaded from a query start as unchanged. Marking each one as
                        ' modified makes the save treat it as changed, keyed on Id_Cliente.
                        rowClien.SetModified()
                    Next

                    ReDim vbKeys(0)
                    vbKeys(0) = "Id_Cliente"
                    SalvaDados.SalvaDataTable(cn, dtClientes, "Clientes", Nothing, vbKeys, vbKeys)

                    dtClientes.Dispose()

                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "TransfereSaldoCCorrente")
                End Try

            Finally
                ' The connection is closed even when the inner Catch has already reported an
                ' error.
                cn.Close()
            End Try
        End If

        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "Produtos"

    ''' <summary>
    ''' Applies changed stock rows to Produtos. For Added, the new quantities in dtMod are added to
    ''' Estoque. For Deleted, the old quantities in dtOld are subtracted. For Modified, both are
    ''' applied, so a quantity changed from 5 to 8 adds 8 and subtracts 5, a net +3. An added or
    ''' modified entry with Tipo 1 also sets PrecoCusto to that row's Preco.
    ''' </summary>
    Public Shared Sub AtualizaSaldoEstoque(ByRef cn As OleDb.OleDbConnection, dtMod As DataTable, dtOld As DataTable, TipoModificacao As DataRowState)
        Dim vbKeys() As String = New String() {"Id_Produto"}
        Dim dtProdutos As New DataTable
        Dim strSQL As String
        Dim indProdutos, Id_Produto As Integer

        dtProdutos.PrimaryKey = New DataColumn() {dtProdutos.Columns(vbKeys(0))}

        strSQL = "SELECT Id_Produto, Estoque, PrecoCusto FROM Produtos WHERE Id_Produto = @Id_Produto"

        indProdutos = -1
        Id_Produto = -1

        Dim cmd As New OleDb.OleDbCommand()

        Try
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.CommandText = strSQL
            ' A placeholder parameter whose value is replaced before each Fill, so the same
            ' adapter loads one product at a time.
            cmd.Parameters.AddWithValue("@Id_Produto", 0)

            Dim da As New OleDb.OleDbDataAdapter(cmd)

            If TipoModificacao = DataRowState.Added OrElse TipoModificacao = DataRowState.Modified Then

                Dim viewMod As New DataView(dtMod)
                viewMod.Sort = "Id_Produto ASC"

                Dim dtMod_Sort As DataTable
                dtMod_Sort = viewMod.ToTable
                For Each rowMod As DataRow In dtMod_Sort.Rows

                    Id_Produto = rowMod.Field(Of Integer)("Id_Produto")
                    indProdutos = Oper_Dados.FindInPrimaryKeyColumn(dtProdutos, Id_Produto)

                    ' A product is fetched only when it is not already in dtProdutos, so several
                    ' rows for one product update a single loaded row.
                    If indProdutos = -1 Then
                        cmd.Parameters("@Id_Produto").Value = Id_Produto
                        da.Fill(dtProdutos)
                    End If

                    ' Scans every loaded product row to find the one for the current Id_Produto.
                    For Each rowProd As DataRow In dtProdutos.Rows
                        If rowProd.Field(Of Integer)("Id_Produto") = Id_Produto Then
                            rowProd("Estoque") = rowProd.Field(Of Double)("Estoque") + rowMod.Field(Of Double)("Quantidade")

                            If rowMod.Field(Of Byte)("Tipo") = 1 Then 'Entrada
                                rowProd("PrecoCusto") = rowMod("Preco")
                            End If
                        End If
                    Next
                Next

                ' Saves after the added or modified pass. The old-value pass below keeps working
                ' on the same loaded rows and saves again.
                SalvaDados.SalvaDataTable(cn, dtProdutos, "Produtos", Nothing, vbKeys, Nothing)

            End If

            If TipoModificacao = DataRowState.Modified OrElse TipoModificacao = DataRowState.Deleted Then

                Dim viewMod As New DataView(dtOld)
                viewMod.Sort = "Id_Produto ASC"

                Dim dtOld_Sort As DataTable = viewMod.ToTable

                For Each rowMod As DataRow In dtOld_Sort.Rows

                    Id_Produto = rowMod.Field(Of Integer)("Id_Produto")
                    indProdutos = Oper_Dados.FindInPrimaryKeyColumn(dtProdutos, Id_Produto)

                    If indProdutos = -1 Then
                        cmd.Parameters("@Id_Produto").Value = Id_Produto
                        da.Fill(dtProdutos)
                    End If

                    For Each rowProd As DataRow In dtProdutos.Rows

                        If rowProd.Field(Of Integer)("Id_Produto") = Id_Produto Then
                            rowProd("Estoque") = rowProd.Field(Of Double)("Estoque") - rowMod.Field(Of Double)("Quantidade")

                            ' When an entry is deleted, PrecoCusto is restored from the latest
                            ' remaining Tipo 1 row in Lancamentos.
                            If TipoModificacao = DataRowState.Deleted AndAlso rowMod.Field(Of Byte)("Tipo") = 1 Then 'Entrada
                                'apagou o último registro onde a quantidade era maior q zero
                                AtribuiPrecoCustoAnterior(cn, rowProd, Id_Produto)
                            End If

                        End If
                    Next
                Next

                SalvaDados.SalvaDataTable(cn, dtProdutos, "Produtos", Nothing, vbKeys, Nothing)

            End If

        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try

        dtProdutos.Dispose()

    End Sub


    ''' <summary>
    ''' Reads the Preco of the most recent Tipo 1 row in Lancamentos for the product by Data. If
    ''' there is no such row, PrecoCusto is left unchanged.
    ''' </summary>
    Private Shared Sub AtribuiPrecoCustoAnterior(ByRef cn As OleDb.OleDbConnection, ByRef rowProd As DataRow, id_produto As Integer)
        Dim strSQL As String
        Dim dr As OleDb.OleDbDataReader
        strSQL = "SELECT TOP 1 Preco FROM Lancamentos WHERE Tipo = 1 AND Id_Produto = @Id_Produto ORDER BY Data DESC"

        dr = Oper_Dados.GetDataReader(cn, strSQL, "@Id_Produto", id_produto)
        If dr.Read Then
            rowProd("PrecoCusto") = dr("Preco")
        End If
        dr.Close()
    End Sub

#End Region

End Class
