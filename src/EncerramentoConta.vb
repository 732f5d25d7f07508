' Closes a customer account in the OleDb database. The caller sets the connection, the origin, the
' totals and three parallel per-item arrays through write-only properties, then calls
' EncerraConta. EncerraConta adds the item values to the single SaldoCaixa row, writes one
' Faturamento row, splits the service charge among waiters into TaxaServico, lowers stock in
' Produtos, then moves the account's Comanda lines to ComandaFechada and resets its Contas row.
' Each step catches and shows its own errors, so a failing step does not stop the later ones.
Imports System.Data.OleDb

Public Class EncerramentoConta

   Private oCnOleDB As OleDbConnection
   ''' <summary>
   ''' Compared with eOrigemAtualizaContas values to choose which steps and columns apply.
   ''' </summary>
   Private mi_Origem As Integer

   Private m_TotalReceber As Decimal
   Private m_NumeroCupom As Integer = 0
   Private m_NomeConta As String
   Private m_Id_Conta As Integer
   Private m_Id_Garcom As Integer = 0
   ''' <summary>
   ''' Service charge for waiter orders, or the delivery fee when the origin is
   ''' OrigemFinalizaMotoBoy (see AddFaturamento).
   ''' </summary>
   Private m_TaxaServico As Decimal = 0
   Private m_Id_Comanda As Integer = 0

   ''' <summary>
   ''' Number of leading entries read from ma_ItensCaixa, ma_Valores and aSomarNoCaixa, so each
   ''' array needs at least this many elements.
   ''' </summary>
   Private mi_QuantReg As Integer
   ''' <summary>
   ''' Column numbers turned into "ValorNN" names; for example 3 becomes Valor03.
   ''' </summary>
   Private ma_ItensCaixa As Integer()
   Private ma_Valores() As Decimal
   ''' <summary>
   ''' Per-entry flag for adding the value to the cash balance; Faturamento receives every entry
   ''' whatever the flag says.
   ''' </summary>
   Private aSomarNoCaixa() As Boolean

   Public WriteOnly Property Conexao As OleDbConnection
      Set(value As OleDbConnection)
         oCnOleDB = value
      End Set
   End Property

   Public WriteOnly Property Origem As Integer
      Set(value As Integer)
         mi_Origem = value
      End Set
   End Property

   Public WriteOnly Property TotalReceber As Decimal
      Set(value As Decimal)
         m_TotalReceber = value
      End Set
   End Property

   Public WriteOnly Property NumeroCupom As Integer
      Set(value As Integer)
         m_NumeroCupom = value
      End Set
   End Property

   Public WriteOnly Property NomeConta As String
      Set(value As String)
         m_NomeConta = value
      End Set
   End Property

   Public WriteOnly Property Id_Conta As Integer
      Set(value As Integer)
         m_Id_Conta = value
      End Set
   End Property

   Public WriteOnly Property Id_Garcom As Integer
      Set(value As Integer)
         m_Id_Garcom = value
      End Set
   End Property

   Public WriteOnly Property Id_Comanda As Integer
      Set(value As Integer)
         m_Id_Comanda = value
      End Set
   End Property

   Public WriteOnly Property TaxaServico As Decimal
      Set(value As Decimal)
         m_TaxaServico = value
      End Set
   End Property

   Public WriteOnly Property QuantItensCaixa As Integer
      Set(value As Integer)
         mi_QuantReg = value
      End Set
   End Property

   Public WriteOnly Property Id_ItensCaixa As Integer()
      Set(value As Integer())
         ma_ItensCaixa = value
      End Set
   End Property

   Public WriteOnly Property Valores As Decimal()
      Set(value As Decimal())
         ma_Valores = value
      End Set
   End Property

   ''' <summary>
   ''' Only the flag array is given here; the other inputs must be set through the properties before
   ''' EncerraConta runs.
   ''' </summary>
   Sub New(ByVal aSomarNoCaixa() As Boolean)
      Me.aSomarNoCaixa = aSomarNoCaixa
   End Sub

   Public Sub EncerraConta()

      Dim dataagora As Date = Now
      Dim bAbreuConexao As Boolean = False

      Try
         ' The connection is opened only if it is closed, and the Finally closes it only in that
         ' case, so a caller's open connection stays open.
         If oCnOleDB.State <> ConnectionState.Open Then
            oCnOleDB.Open()
            bAbreuConexao = True
         End If

         AddSaldoCaixa(dataagora)

         ' This origin stops after the cash balance. The empty-message exception jumps to the
         ' Catch, which shows nothing for an empty message, and the Finally still runs.
         If mi_Origem = eOrigemAtualizaContas.OrigemRelContasParaReceber Then
            Throw New Exception(String.Empty)
         End If

         AddFaturamento(dataagora)

         ' Motoboy closings credit no waiter, because their fee is stored as TaxaEntrega instead.
         If mi_Origem <> eOrigemAtualizaContas.OrigemFinalizaMotoBoy Then
            CreditaGarçon(m_Id_Conta, dataagora, m_Id_Comanda)
         End If

         ' Both BaixaEstoque and CreditaGarçon read the account's Comanda lines, so they must run
         ' before EncerramentoFinal deletes those lines.
         BaixaEstoque(m_Id_Conta)
         EncerramentoFinal()

      Catch ex As Exception
         If ex.Message <> String.Empty Then
            MessageBox.Show(ex.Message, "EncerramentoConta.EncerraConta")
         End If

      Finally
         If bAbreuConexao Then
            oCnOleDB.Close()
         End If
      End Try

   End Sub

   ''' <summary>
   ''' Keeps a running cash balance in the single SaldoCaixa row with Id 1, creating that row when
   ''' it is absent.
   ''' </summary>
   Private Sub AddSaldoCaixa(ByVal DataAgora As Date)

      Try

         'Prepara insert em SaldoCaixa
         Dim str As String = "SELECT * FROM SaldoCaixa WHERE Id = 1"
         Dim dt As DataTable = GetDataTable(oCnOleDB, str)

         ' IncluiRegSaldoCaixa appends a zeroed row to dt, so dt.Rows(0) exists below.
         If dt.Rows.Count = 0 Then
            IncluiRegSaldoCaixa(dt)
         End If

         AtribuiDataSaldoCaixa(dt.Rows(0), DataAgora)
         With dt.Rows(0)
            Dim bAddSaldo As Boolean = False
            For i As Integer = 0 To mi_QuantReg - 1
               ' Values add to the stored totals. For example, entry 3 with 12.50 over a stored
               ' 100 leaves Valor03 at 112.50.
               If aSomarNoCaixa(i) Then
                  Dim _str As String = "Valor" & ma_ItensCaixa(i).ToString("00")
                  .Item(_str) = .Field(Of Decimal)(_str) + ma_Valores(i)
                  bAddSaldo = True
               End If
            Next

            'Caso tenha existido valores, atualiza o campo soma para controle de saldo revertido
            Dim cSoma As Decimal = 0
            ' Soma is recomputed from every Valor column except Valor00, and only when at least
            ' one value was added.
            If bAddSaldo Then
               For Each dc As DataColumn In dt.Columns
                  If dc.ColumnName.Contains("Valor00") Then
                     Continue For

                  ElseIf dc.ColumnName.Contains("Valor") Then
                     cSoma += .Field(Of Decimal)(dc.ColumnName)
                  End If
               Next
               .Item("Soma") = cSoma
            End If

            Dim camposincluidos() As String = {"Id"}
            Dim valoresincluidos() As Boolean = Nothing
            SalvaDados.SalvaDataTable(oCnOleDB, dt, "SaldoCaixa", valoresincluidos, camposincluidos, Nothing)
            dt.Dispose()
         End With

      Catch ex As Exception
         MessageBox.Show(ex.Message, "EncerramentoConta.AddSaldoCaixa")

      End Try

   End Sub

   ''' <summary>
   ''' Builds one new Faturamento row with the whole bill, including every item value regardless of
   ''' aSomarNoCaixa.
   ''' </summary>
   Private Sub AddFaturamento(ByVal DataAgora As Date)

      Try

         'Prepara o insert em faturamento
         Dim str As String = "SELECT * FROM Faturamento WHERE 0"
         ' WHERE 0 matches no row, so the query yields only the table's columns for building a new
         ' row.
         Dim dt As DataTable = GetDataTable(oCnOleDB, str)
         Dim row As DataRow = dt.NewRow

         ' Valor00 through Valor20 (21 columns) start at 0, so columns with no item are not left
         ' null.
         For i As Integer = 0 To 20
            str = "Valor" & i.ToString("00")
            row(str) = 0
         Next

         row.Item("Data") = DataStr(DataAgora, True, False, False)
         ' Values are assigned, not summed. If the same column number appears twice, the later
         ' entry wins.
         For i As Integer = 0 To mi_QuantReg - 1
            str = "Valor" & ma_ItensCaixa(i).ToString("00")
            row(str) = ma_Valores(i)
         Next

         row.Item("TotalConta") = m_TotalReceber
         row.Item("Id_Conta") = m_Id_Conta
         row.Item("Id_Comanda") = m_Id_Comanda
         row.Item("Conta") = m_NomeConta
         ' Motoboy closings record m_TaxaServico as TaxaEntrega with Id_MotoBoy 1. Other origins
         ' record it as the waiter's Comissao.
         Select Case mi_Origem
            Case eOrigemAtualizaContas.OrigemFinalizaMotoBoy
               row.Item("Id_MotoBoy") = 1
               row.Item("TaxaEntrega") = m_TaxaServico
               row.Item("Id_Garcom") = 0
               row.Item("Comissao") = 0

            Case Else
               row.Item("Id_Garcom") = m_Id_Garcom
               row.Item("Comissao") = m_TaxaServico
               row.Item("Id_MotoBoy") = 0
               row.Item("TaxaEntrega") = 0
         End Select
         ' NumeroCupom has its own Try, so a table without that column still gets its row saved.
         Try
            row.Item("NumeroCupom") = m_NumeroCupom
         Catch ex As Exception
         End Try

         dt.Rows.Add(row)
         Dim CamposLiberados() As String = {"Id"}
         SalvaDados.SalvaDataTable(oCnOleDB, dt, "Faturamento", Nothing, CamposLiberados, CamposLiberados)
         dt.Dispose()

      Catch ex As Exception
         MessageBox.Show(ex.Message, "EncerramentoConta.AddFaturamento")

      End Try

   End Sub

   Private Sub CreditaGarçon(ByVal Id_Conta As Integer, ByVal DataAgora As Date, ByVal Id_Comanda As Integer)

      Try
         'Credita o garçon da comanda
         Dim dtGarcom As DataTable

         ' Per waiter, Total is the gross of the account's lines not marked '*', and Valor applies
         ' each line's TaxaServico percent. For example, 2 × 15.00 at 10 gives 3.00.
         Dim str As String = "SELECT Id_Garcom, " & _
                             "SUM(Quantidade * Preco) AS Total, " & _
                             "SUM((Quantidade * Preco * TaxaServico)/100) AS Valor " & _
                             "FROM Comanda " & _
                             "WHERE (Controle <> '*' AND Id_Conta = @Id_Conta) " & _
                             "GROUP BY Id_Garcom"

         dtGarcom = GetDataTable(oCnOleDB, str, "@Id_Conta", Id_Conta)

         'Faz a quebra da taxa de serviço da conta de acordo com os garçons envolvidos
         str = "SELECT * FROM TaxaServico WHERE 0"
         Dim dtTaxaServico As DataTable = GetDataTable(oCnOleDB, str)
         ' The charge actually collected is split in query order. Each waiter gets the smaller of
         ' what remains and their computed share, and never less than 0. For example, 10.00
         ' against shares of 6.00 and 6.00 gives 6.00, then 4.00.
         Dim dValorEditavel As Decimal = m_TaxaServico
         Dim dValorConta As Decimal = 0
         For Each row As DataRow In dtGarcom.Rows
            dValorConta = Math.Round(CToDec(row.Item("Valor")), 2)
            ' Waiters whose share rounds to 0 get no row and use none of the remaining amount.
            If dValorConta > 0 Then
               Dim rowTaxa As DataRow = dtTaxaServico.NewRow
               rowTaxa.Item("Id_Garcom") = row.Item("Id_Garcom")
               rowTaxa.Item("Data") = DataStr(DataAgora, True, False, False)
               rowTaxa.Item("Id_Conta") = Id_Conta
               If dValorEditavel >= dValorConta Then
                  rowTaxa.Item("Valor") = dValorConta
               ElseIf dValorEditavel > 0 Then
                  rowTaxa.Item("Valor") = dValorEditavel
               Else
                  rowTaxa.Item("Valor") = 0
               End If

               rowTaxa.Item("Total") = Math.Round(CToDec(row.Item("Total")), 2)
               rowTaxa.Item("Id_Comanda") = Id_Comanda
               dtTaxaServico.Rows.Add(rowTaxa)

               ' The remainder can go negative, and after that later waiters receive 0.
               dValorEditavel -= dValorConta
            End If
         Next
         Dim camposincluidos() As String = {"Id"}
         SalvaDados.SalvaDataTable(oCnOleDB, dtTaxaServico, "TaxaServico", Nothing, camposincluidos, camposincluidos)
         dtGarcom.Dispose()
         dtTaxaServico.Dispose()

      Catch ex As Exception
         MessageBox.Show(ex.Message, "EncerramentoConta.CreditaGarçon")

      End Try

   End Sub

   ''' <summary>
   ''' Subtracts the quantities sold on the account from Produtos.Estoque, for stock-controlled
   ''' products only.
   ''' </summary>
   Private Sub BaixaEstoque(ByVal Id_Conta As Integer)

      Try
         Dim dtQuant As DataTable = Nothing
         Dim str As String = "SELECT Id_Produto, " & _
                             "SUM(Quantidade) AS QuantProd " & _
                             "FROM Comanda " & _
                             "WHERE (Controle <> '*' AND Id_Conta = @Id_Conta) " & _
                             "GROUP BY Id_Produto"
         dtQuant = GetDataTable(oCnOleDB, str, "@Id_Conta", Id_Conta)
         ' The key lets FindInPrimaryKeyColumn find a product's summed quantity. A result of -1
         ' below means the product was not found, and its stock is left unchanged.
         dtQuant.PrimaryKey = New DataColumn() {dtQuant.Columns("Id_Produto")}

         'Atualiza o estoque da Loja
         str = "SELECT Id_Produto, Estoque " & _
               "FROM Produtos " & _
               "WHERE ControlarEstoque AND Id_Produto IN (Select Distinct Id_Produto From Comanda Where Controle <> '*' And Id_Conta = @Id_Conta)"

         ' Only products flagged ControlarEstoque that appear on the account's lines not marked
         ' '*' are loaded and saved back.
         Dim dtProd As DataTable = GetDataTable(oCnOleDB, str, "@Id_Conta", Id_Conta)
         dtProd.PrimaryKey = New DataColumn() {dtProd.Columns("Id_Produto")}

         Dim ind As Integer = -1

         For Each row As DataRow In dtProd.Rows
            ind = FindInPrimaryKeyColumn(dtQuant, CInt(row.Field(Of Integer)("Id_Produto")))
            If ind > -1 Then
               row("Estoque") = row.Field(Of Double)("Estoque") - dtQuant.Rows(ind).Field(Of Double)("QuantProd")
            End If
         Next

         SalvaDados.SalvaDataTable(oCnOleDB, dtProd, "Produtos", Nothing, Nothing, Nothing)
         dtQuant.Dispose()
         dtProd.Dispose()

      Catch ex As Exception
         MessageBox.Show(ex.Message, "EncerramentoConta.BaixaEstoque")

      End Try

   End Sub

   Private Sub EncerramentoFinal()

      Try

         Dim sSQL As String
         ' Copies every Comanda line of the account, including those marked '*', and stamps the
         ' command number, the cupom number and the database's Now.
         sSQL = "INSERT INTO ComandaFechada (Id_Comanda, Controle, Id_Conta, Id_Produto, " & _
                "Quantidade, Preco, Data, Id_Garcom, NumeroPedido, TaxaServico, DataEncerramento, NumeroCupom, Id_Usuario, Id_Computador) " & _
                "SELECT @Id_Comanda, Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data, Id_Garcom, " & _
                "NumeroPedido, TaxaServico, Now, @NumeroCupom, Id_Usuario, Id_Computador " & _
                "FROM Comanda WHERE Id_Conta = @Id_Conta"
         ExecutaSQL(oCnOleDB, sSQL, "@Id_Comanda", m_Id_Comanda, _
                                    "@NumeroCupom", m_NumeroCupom, _
                                    "@Id_Conta", m_Id_Conta)

         ' The delete must follow the copy, or the lines would be lost without being archived.
         sSQL = "DELETE FROM Comanda WHERE Id_Conta = @Id_Conta"
         ExecutaSQL(oCnOleDB, sSQL, "@Id_Conta", m_Id_Conta)

         ' Returns the account to a free state: closed, unprinted, no occupant, no advance and no
         ' movement date.
         sSQL = "UPDATE Contas SET Aberta = 0, Impressa = 0, NumeroCupom = 0, FecharConta = 0, QuantPessoas = 1, Ocupante = '', Adiantamento = 0, DataIniMov = Null"

         Select Case mi_Origem
            ' Both delivery origins always deactivate the account.
            Case eOrigemAtualizaContas.OrigemFinalizaMotoBoy, eOrigemAtualizaContas.OrigemFinalizaEntregaNoBar
               sSQL &= ", Desativada = True"

            Case Else
               ' These defaults are used when Parametros has no row or the read fails, because
               ' LerConfigParametros leaves the ByRef values as given.
               Dim DesativarCtaAutomatico As Boolean = False, LimiteDesativarCtas As Integer = 50
               Dim AlterarNomeCtaDesativada As Boolean = False, NomeCtaDesativada As String = "conta ###"
               LerConfigParametros(DesativarCtaAutomatico, LimiteDesativarCtas, AlterarNomeCtaDesativada, NomeCtaDesativada)

               ' Only accounts above the limit are deactivated. With a limit of 50, account 51 is
               ' deactivated and account 50 is kept.
               If DesativarCtaAutomatico AndAlso m_Id_Conta > LimiteDesativarCtas Then
                  sSQL &= ", Desativada = True"
                  If AlterarNomeCtaDesativada Then
                     Dim NovoNome As String = NovoNomeConta(NomeCtaDesativada, m_Id_Conta)
                     ' The name is concatenated inside quotes in the SQL text, so an apostrophe
                     ' would end the literal early.
                     If NovoNome.Contains("'") Then
                        NovoNome = NovoNome.Replace("'", "´")
                     End If
                     sSQL &= String.Format(", Nome = '{0}'", NovoNome)
                  End If
               End If
         End Select
         sSQL &= " WHERE Id_Conta = @Id_Conta"
         ExecutaSQL(oCnOleDB, sSQL, "@Id_Conta", m_Id_Conta)

         Dim dr As OleDbDataReader = Nothing
         ' Runs on days 10, 20 and 30. The cleanup happens only while the stored flag is false,
         ' and on every other day the flag is reset to 0.
         If Today.Day Mod 10 = 0 Then
            sSQL = "SELECT CtrleExclRegistrosOld FROM Parametros WHERE Id = 1"
            dr = GetDataReader(oCnOleDB, sSQL)
            Dim ctrle As Boolean = False
            Try
               If dr.Read Then
                  ctrle = Not CBool(dr.Item("CtrleExclRegistrosOld"))
               End If
            Catch ex As Exception

            Finally
               dr.Close()
            End Try

            If ctrle Then
               TransfRegCmdExcluidos(oCnOleDB, 0)
               ExcluiRegistrosAntigos(oCnOleDB, m_Id_Comanda, False)
            End If
         Else
            sSQL = "UPDATE Parametros SET CtrleExclRegistrosOld = 0 WHERE Id = 1"
            ExecutaSQL(oCnOleDB, sSQL)
         End If

      Catch ex As Exception
         MessageBox.Show(ex.Message, "EncerramentoConta.EncerramentoFinal")

      End Try

   End Sub

   ''' <summary>
   ''' The span from the first to the last '#' becomes a numeric format for the id. For example,
   ''' "conta ###" with 57 gives "conta " &amp; " " &amp; "57", which is "conta  57". On error the
   ''' name is returned as it stood.
   ''' </summary>
   Private Function NovoNomeConta(ByVal novonome As String, ByVal idconta As Integer) As String

      Try
         novonome = novonome.Trim
         Dim _idx As Integer = novonome.IndexOf("#"c)
         If (_idx > -1) Then
            Dim _length As Integer = (novonome.LastIndexOf("#"c) + 1) - _idx
            Dim _subs As String = novonome.Substring(_idx, _length)
            novonome = novonome.Substring(0, _idx) & " " & idconta.ToString(_subs)
         Else
            ' With no '#', the id is appended using the "##" format.
            novonome = novonome & " " & idconta.ToString("##")
         End If
      Catch ex As Exception

      End Try
      Return novonome

   End Function

   ''' <summary>
   ''' Reads the deactivation settings from Parametros row 1 into the ByRef arguments. If the row is
   ''' missing or the read fails, the caller's values are kept.
   ''' </summary>
   Private Sub LerConfigParametros(ByRef bDesativarCtaNoEncerramento As Boolean, _
                                   ByRef iLimiteDesativarCtas As Integer, _
                                   ByRef bAlterarNomeCtaDesativada As Boolean, _
                                   ByRef sNomeCtaDesativada As String)
      Dim sSQL As String = _
         "SELECT DesativarCtaNoEncerramento, LimiteDesativarCtas, AlterarNomeCtaDesativada, NomeCtaDesativada FROM Parametros " & _
         "WHERE Id = 1"

      Dim dr As OleDbDataReader = Nothing
      Try
         dr = Oper_Dados.GetDataReader(oCnOleDB, sSQL)

         If dr.Read Then
            bDesativarCtaNoEncerramento = CBool(dr.Item("DesativarCtaNoEncerramento"))
            iLimiteDesativarCtas = CInt(dr.Item("LimiteDesativarCtas"))
            bAlterarNomeCtaDesativada = CBool(dr.Item("AlterarNomeCtaDesativada"))
            sNomeCtaDesativada = dr.Item("NomeCtaDesativada").ToString()
         End If
         dr.Close()
      Catch ex As Exception

      Finally
         If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
      End Try

   End Sub

   ''' <summary>
   ''' A missing UltimaRetirada is set to one month before now, and PrimeiroMovimento is set only
   ''' once. UltimoMovimento is refreshed on every closing.
   ''' </summary>
   Private Sub AtribuiDataSaldoCaixa(ByRef row As DataRow, ByVal DataAgora As Date)
      Dim dtDelta As Date
      With row

         If IsDBNull(row("UltimaRetirada")) Then

            dtDelta = DateAdd(DateInterval.Month, -1, DataAgora)
            .Item("UltimaRetirada") = DataStr(dtDelta, True, False, False)

         End If

         If IsDBNull(row("PrimeiroMovimento")) Then
            .Item("PrimeiroMovimento") = DataStr(DataAgora, True, False, False)
         End If

         .Item("UltimoMovimento") = DataStr(DataAgora, True, False, False)
      End With
   End Sub

   ''' <summary>
   ''' Adds the Id 1 row with Soma and every Valor column at 0. Its null dates are then filled by
   ''' AtribuiDataSaldoCaixa.
   ''' </summary>
   Private Sub IncluiRegSaldoCaixa(ByRef dt As DataTable)

      Dim row As DataRow = dt.NewRow

      row("Id") = 1
      ' The Try lets the row be created even when a date column is absent.
      Try
         row("UltimaRetirada") = DBNull.Value
         row("PrimeiroMovimento") = DBNull.Value
         row("UltimoMovimento") = DBNull.Value
      Catch ex As Exception

      End Try
      row("Soma") = 0

      For Each dc As DataColumn In dt.Columns
         If dc.ColumnName.Contains("Valor") Then
            row(dc.ColumnName) = 0
         End If
      Next

      dt.Rows.Add(row)

   End Sub
End Class
