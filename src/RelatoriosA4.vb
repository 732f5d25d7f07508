' Builds the A4 reports for sales, stock and customer accounts, and rotates database backup files.
' Most sales reports follow the same path. A date dialog picks the range. A random report Id is
' drawn. The AuxRel01 or AuxRel02 work table is wiped and refilled with aggregated rows tagged
' with that Id. An AbrirReportViewer is then configured with an .rdlc file, its parameters and a
' SELECT filtered by the Id. The account statement instead builds a DataTable in memory and hands
' it to the viewer with an empty SQL string. The two other classes are independent helpers: one
' shifts numbered backup copies, the other keeps a static permission array shared by every caller.
Imports System.IO
Imports System.Data.DataTableExtensions

''' <summary>
''' Each public report method is self-contained: it opens and closes its own connection and finishes
''' by opening the viewer, so callers need no setup beyond the globals it reads, such as
''' gsNomeEmpresa.
''' </summary>
Public Class RelatoriosA4

    ' Relatórios gerado para impressora A4
    Private _Prep_a_ As String = Space(1) & My.Resources.R06_PREPOSICAO_A.Trim & Space(1)

#Region "Relatórios de Vendas"


    ' ******************************************************************************************************************
    Public Sub RelatorioResumoProdutosVendidos(ByVal opcaorelcusto As Boolean)

        Dim sArquivo As String

        ' IIf returns Object, so ToString is needed before concatenating; the cost suffix is added
        ' only when opcaorelcusto is True.
        Dim sTitulo As String = My.Resources.R30_TIT_PRINCIPAL.Trim & IIf(opcaorelcusto, Space(1) & My.Resources.R30_TIT_E_CUSTOS, String.Empty).ToString()
        ' These are only the initial values handed to SelecionaIntervalo; the variables' values
        ' after that call are what the queries and subtitle use.
        Dim dDataIni As Date = DateAdd(DateInterval.Month, 1, Now)
        Dim dDataFim As Date = Now
        Dim oRel As New Relatorios
        ' Returning False leaves the work tables untouched and shows nothing.
        If Not (oRel.SelecionaIntervalo(dDataIni, dDataFim, sTitulo, 2, "")) Then
            Exit Sub
        End If
        oRel = Nothing

        ' Número aleatório deste relatório
        Dim Id_Relatorio As Integer = GeraNumeroAleatorio()

        ' Gera dados na tabela temporária AuxRel01
        Dim cn As OleDb.OleDbConnection = Nothing
        Dim sql, sSubTitulo As String
        Dim nParameters As String()
        Dim sParameters As String()
        If AbreConexaoBancoDados(cn, True, Nothing) Then

            ' -------------------------------------------------
            sql = "DELETE FROM AuxRel01;"
            ExecutaSQL(cn, sql)

            ' -------------------------------------------------
            sql = "INSERT INTO AuxRel01 (Id, Id_Produto, Quantidade, Valor, Preco) " & _
                  "SELECT @Id_Rel, c.Id_Produto, " & _
                  "SUM(c.Quantidade) AS QuantProd, " & _
                  "SUM(c.Quantidade * c.Preco) AS ValorProd, " & _
                  "ROUND(ValorProd / QuantProd, 2) AS PrecoProd " & _
                  "FROM ComandaFechada AS c " & _
                  "WHERE (c.Controle <> '*' AND c.Data BETWEEN @DataIni AND @DataFim) " & _
                  "GROUP BY c.Id_Produto " & _
                  "ORDER BY c.Id_Produto"
            ' Sales are summed per product, excluding rows whose Controle is '*', and the price is
            ' the weighted average: quantities 2 at 10.00 and 3 at 12.00 give Quantidade 5, Valor
            ' 56.00 and Preco 11.20.
            ExecutaSQL(cn, sql, "@Id_Rel", Id_Relatorio, "@DataIni", dDataIni, "@DataFim", dDataFim)

            ' -------------------------------------------------
            ' Complementa os demais dados que faltam nos itens somados na tabela AuxRel01
            ' -------------------------------------------------
            sql = String.Format("UPDATE AuxRel01 AS a " & _
                                "INNER JOIN (Produtos AS p " & _
                                "INNER JOIN [Unidade_Medidas] AS u ON p.Id_Un = u.Id_Un) " & _
                                "ON a.Id_Produto = p.Id_Produto " & _
                                "SET a.Nome = p.Nome, " & _
                                "a.Unidade = u.Unidade, " & _
                                "a.PrecoCusto = p.PrecoCusto, " & _
                                "a.ValorCusto = (a.Quantidade * p.PrecoCusto) " & _
                                "WHERE a.Id = @Id_Rel")
            ' Name, unit and cost come from the product's current record, so ValorCusto uses
            ' today's PrecoCusto rather than the cost at sale time: Quantidade 5 with PrecoCusto
            ' 4.50 gives 22.50. Because of the inner joins, rows without a matching product or
            ' unit keep these columns empty.
            ExecutaSQL(cn, sql, "@Id_Rel", Id_Relatorio)

            cn.Close()
        End If
        ' -------------------------------------------------

        sSubTitulo = My.Resources.R30_TIT_RESUMO_PROD_VENDIDOS.Trim
        ' The subtitle resource is passed through String.Format either way, so its {0} slot
        ' receives the uppercased cost suffix or an empty string; the cost variant also switches
        ' to the .rdlc layout that has cost columns.
        If opcaorelcusto Then
            sSubTitulo = String.Format(sSubTitulo, My.Resources.R30_TIT_E_CUSTOS.Trim.ToUpper())
            sArquivo = "ProdutosVendidosCusto.rdlc"
        Else
            sSubTitulo = String.Format(sSubTitulo, String.Empty)
            sArquivo = "ProdutosVendidos.rdlc"
        End If

        ' Dates are joined with the uppercased preposition held in _Prep_a_, which already carries
        ' a space on each side.
        sSubTitulo = sSubTitulo & Space(1) & DataStr(dDataIni, True, False, False) & _Prep_a_.ToUpper & DataStr(dDataFim, True, False, False)

        nParameters = {"Empresa", "Titulo"}
        sParameters = {gsNomeEmpresa, sSubTitulo}

        Dim oRPV As New AbrirReportViewer
        oRPV.LarguraFormulario = 860
        oRPV.AlturaFormulario = 660
        oRPV.ArquivoRelatorio = sArquivo
        oRPV.DataSource = "DB_ComandaDataSet1_AuxRel01"
        oRPV.NomeParametros = nParameters
        oRPV.ValorParametros = sParameters
        ' Rows are filtered by the Id written above, so the viewer reads only this run's rows even
        ' though the table is shared.
        oRPV.StringSql = String.Format("SELECT * FROM AuxRel01 WHERE Id = {0} ORDER BY Nome", Id_Relatorio)
        oRPV.TituloFormulario = sTitulo
        oRPV.AbrirfrmReportViewer()

    End Sub

    ' ******************************************************************************************************************
    Public Sub RelatorioFaturamentoDiaDia()

        ' Relátório de totais de pagamentos com espécie NORMAL
        Dim dDataIni As Date = DataInicioMes(Date.Today)
        ' The dialog is pre-filled with the start and end of the current month.
        Dim dDataFim As Date = DataFimMes(Date.Today)
        Dim sTitulo As String = My.Resources.R31_TIT_PRINCIPAL
        Dim oRel As New Relatorios
        If Not (oRel.SelecionaIntervalo(dDataIni, dDataFim, sTitulo, 2, "")) Then
            Exit Sub
        End If

        ' Número aleatório deste relatório
        Dim Id_Relatorio As Integer = GeraNumeroAleatorio()

        ' Grava dados em AuxRel02
        Dim cn As OleDb.OleDbConnection = Nothing
        If AbreConexaoBancoDados(cn, True, Nothing) Then
            Dim sql As String
            Dim sSqlInsert As String
            Dim sSubTitulo As String
            Dim I As Integer

            ' -------------------------------------------------
            sql = "DELETE FROM AuxRel02;"
            ExecutaSQL(cn, sql)

            ' -------------------------------------------------
            Dim DataFim As Date
            Dim DataIni As Date
            DataIni = dDataIni
            DataFim = dDataIni

            ' Carrega tipos de pagamentos
            Dim Id_Itens As Integer() = Nothing
            Dim Itens_Nome As String() = Nothing
            Dim Itens_Desativado As Boolean() = Nothing
            Dim Itens_NaoApagar() As Boolean = Nothing
            Dim Itens_Entrada() As Boolean = Nothing
            Dim Itens_DebitaSaldoCC() As Boolean = Nothing
            Dim Itens_CreditaSaldoCC() As Boolean = Nothing
            Dim Itens_LancaCaixaAuto() As Boolean = Nothing
            Dim Itens_EspecieNFiscal() As Boolean = Nothing
            Dim Itens_HistoricoCC() As String = Nothing
            Dim sItensWhere As String = "Desativado = 0"
            Dim dtItens As DataTable = Nothing
            Dim NumItens As Integer = CarregaItens(cn, Id_Itens, Itens_Nome, Itens_Desativado, Itens_NaoApagar, Itens_Entrada, _
                                                   Itens_DebitaSaldoCC, Itens_CreditaSaldoCC, Itens_LancaCaixaAuto, Itens_EspecieNFiscal, _
                                                   Itens_HistoricoCC, sItensWhere, dtItens, "Ordem")

            ' The INSERT column list is fixed: Valor01 to Valor20, then Id and Data.
            sSqlInsert = "INSERT INTO AuxRel02 ("
            For I = 1 To 20 ' Qtde de campos na tabela AuxRel02
                sSqlInsert = sSqlInsert & String.Format("Valor{0}, ", I.ToString("00"))
            Next
            sSqlInsert = sSqlInsert & "Id, Data) SELECT "
            ' Source columns are chosen by item Id but written in the order returned by
            ' CarregaItens, which is sorted by "Ordem". Items with Ids 3 and 1, in that order, put
            ' SUM(Valor03) into Valor01 and SUM(Valor01) into Valor02.
            For I = 0 To NumItens - 1
                sSqlInsert = sSqlInsert & String.Format("SUM(Valor{0}), ", Id_Itens(I).ToString("00"))
            Next
            ' Zeros pad the remaining 20 - NumItens columns, so the SELECT supplies exactly 20
            ' values plus Id and Data.
            For I = NumItens + 1 To 20 ' Qtde de campos na tabela AuxRel02
                sSqlInsert = sSqlInsert & "0, "
            Next
            ' Only the Id is formatted here; the literal {0} appended next stays as a placeholder
            ' and is filled with each day's date inside the loop.
            sSqlInsert = sSqlInsert & String.Format("{0}, ", Id_Relatorio)
            sSqlInsert = sSqlInsert & "{0} FROM Faturamento WHERE (Data BETWEEN @DataIni AND @DataFim);"

            Try
                ' One row per day is inserted. Each window runs from DataIni to one second before
                ' the next day, for example 00:00:00 to 23:59:59, so adjacent days never share an
                ' instant.
                Do While DataIni < dDataFim
                    DataFim = DateAdd(DateInterval.Day, 1, DataIni)
                    DataFim = DateAdd(DateInterval.Second, -1, DataFim)
                    ' The Data column receives a '#'-delimited date literal from DataSql, while
                    ' the range limits go in as parameters.
                    sql = String.Format(sSqlInsert, DataSql(DataIni, False, "#"))
                    ExecutaSQL(cn, sql, "@DataIni", DataIni, "@DataFim", DataFim)
                    DataIni = DateAdd(DateInterval.Day, 1, DataIni)
                Loop
            Catch ex As Exception
                ' An error ends the day loop but not the method; the days already inserted are
                ' still cleaned up and shown.
                MessageBox.Show(ex.Message, "RelatorioA4.RelatorioFaturamentoDiaDia")
            End Try

            ' -------------------------------------------------
            sql = "DELETE FROM AuxRel02 WHERE (ISNULL(Valor01) AND Id = @Id_Relatorio);"
            ' A day with no Faturamento rows still produces a row, because SUM over nothing
            ' returns NULL; such rows are removed by testing only Valor01.
            ExecutaSQL(cn, sql, "@Id_Relatorio", Id_Relatorio)

            ' -------------------------------------------------
            sql = "UPDATE AuxRel02 SET Valor10 = Valor10 + Valor11 + Valor12 + Valor13 + Valor14 + Valor15 + Valor16 + Valor17 + Valor18 + Valor19 + Valor20 WHERE Id = @Id_Relatorio;"
            ' Columns 10 to 20 are folded into Valor10, which the layout labels as "Diversos" when
            ' there are more than nine items.
            ExecutaSQL(cn, sql, "@Id_Relatorio", Id_Relatorio)

            ' -------------------------------------------------
            sql = "UPDATE AuxRel02 SET Valor11 = Valor01 + Valor02 + Valor03 + Valor04 + Valor05 + Valor06 + Valor07 + Valor08 + Valor09 + Valor10 WHERE Id = @Id_Relatorio;"
            ' This must run after the fold. Valor11 then becomes the day's grand total across all
            ' twenty original columns, and its own earlier value is kept because it was already
            ' added into Valor10.
            ExecutaSQL(cn, sql, "@Id_Relatorio", Id_Relatorio)
            cn.Close()

            ' -------------------------------------------------
            sSubTitulo = My.Resources.R31_TIT_FATURAMENTO_DIA_DIA.Trim
            sSubTitulo = String.Format(sSubTitulo, DataStr(dDataIni, True, False, False), DataStr(dDataFim, True, False, False))

            Dim nParameters As String() = {"Empresa", "Titulo", "Item01", "Item02", "Item03", "Item04", "Item05", "Item06", "Item07", "Item08", "Item09", "Item10"}
            ' Only nine item names are shown; ReDim Preserve truncates longer arrays and pads
            ' shorter ones with Nothing, which & String.Empty turns into "".
            ReDim Preserve Itens_Nome(8)
            Dim sParameters(11) As String
            sParameters(0) = gsNomeEmpresa
            sParameters(1) = sSubTitulo
            For I = 0 To 8
                sParameters(I + 2) = Itens_Nome(I) & String.Empty
            Next
            sParameters(I + 2) = If(NumItens > 9, My.Resources.R31_TIT_DIVERSOS, String.Empty)
            Dim oRelatorio As New AbrirReportViewer
            oRelatorio.LarguraFormulario = 1050
            oRelatorio.AlturaFormulario = 600
            oRelatorio.ArquivoRelatorio = "FaturamentoDiaDia.rdlc"
            oRelatorio.DataSource = "DB_ComandaDataSet1_AuxRel02"
            oRelatorio.NomeParametros = nParameters
            oRelatorio.ValorParametros = sParameters
            oRelatorio.StringSql = String.Format("SELECT * FROM AuxRel02 WHERE Id = {0} ORDER BY Data", Id_Relatorio)
            oRelatorio.TituloFormulario = sTitulo
            oRelatorio.AbrirfrmReportViewer()

        End If

    End Sub

    ' ******************************************************************************************************************
    Public Sub RelatorioResumoProdutosVendidosGarcom(ByVal Id_Garcom As Integer, ByVal NomeGarcom As String)

        Dim sTitulo As String = My.Resources.R32_TIT_PRINCIPAL
        ' This mirrors RelatorioResumoProdutosVendidos, but sales are filtered by Id_Garcom and no
        ' cost columns are filled.
        Dim dDataIni As Date = DateAdd(DateInterval.Month, 1, Now)
        Dim dDataFim As Date = Now
        Dim oRel As New Relatorios
        If Not (oRel.SelecionaIntervalo(dDataIni, dDataFim, sTitulo, 2, "")) Then
            Exit Sub
        End If

        ' Número aleatório deste relatório
        Dim Id_Relatorio As Integer = GeraNumeroAleatorio()

        ' Gera dados na tabela temporária AuxRel01
        Dim cn As OleDb.OleDbConnection = Nothing
        Dim sql, sSubTitulo As String
        Dim nParameters As String()
        Dim sParameters As String()
        If AbreConexaoBancoDados(cn, True, Nothing) Then

            ' -------------------------------------------------
            sql = "DELETE FROM AuxRel01;"
            ExecutaSQL(cn, sql)

            ' -------------------------------------------------
            sql = "INSERT INTO AuxRel01 (Id, Id_Produto, Quantidade, Valor, Preco) " & _
                  "SELECT @Id_Rel, c.Id_Produto, " & _
                  "SUM(c.Quantidade) AS QuantProd, " & _
                  "SUM(c.Quantidade * c.Preco) AS ValorProd, " & _
                  "ROUND(ValorProd / QuantProd, 2) AS PrecoProd " & _
                  "FROM ComandaFechada AS c " & _
                  "WHERE (c.Controle <> '*' AND c.Id_Garcom = @Id_Garcom AND c.Data BETWEEN @DataIni AND @DataFim) " & _
                  "GROUP BY c.Id_Produto " & _
                  "ORDER BY c.Id_Produto;"
            ' The parameter names are passed in the order they appear in the SQL text, which
            ' matters for OleDb, whose placeholders are positional.
            ExecutaSQL(cn, sql, "@Id_Rel", Id_Relatorio, "@Id_Garcom", Id_Garcom, "@DataIni", dDataIni, "@DataFim", dDataFim)

            ' -------------------------------------------------
            ' Complementa os demais dados que faltam nos itens somados na tabela AuxRel01
            ' -------------------------------------------------
            sql = "UPDATE AuxRel01 AS a " & _
                  "INNER JOIN (Produtos AS p " & _
                  "INNER JOIN [Unidade_Medidas] AS u ON p.Id_Un = u.Id_Un) " & _
                  "ON a.Id_Produto = p.Id_Produto " & _
                  "SET a.Nome = p.Nome, " & _
                  "a.Unidade = u.Unidade " & _
                  "WHERE a.Id = @Id_Rel;"
            ' Only name and unit are completed here; cost columns stay empty because the waiter
            ' layout does not use them.
            ExecutaSQL(cn, sql, "@Id_Rel", Id_Relatorio)

            cn.Close()
        End If
        ' -------------------------------------------------

        sSubTitulo = My.Resources.R32_TIT_PROD_VEND_POR_GARCOM.Trim & Space(1) & DataStr(dDataIni, True, False, False) & _Prep_a_ & DataStr(dDataFim, True, False, False)

        nParameters = {"Empresa", "Titulo", "Garcom"}
        ' The label before the waiter's name is a fixed literal, unlike the other texts, which
        ' come from resources.
        sParameters = {gsNomeEmpresa, sSubTitulo, "Garçom: " & NomeGarcom}

        Dim oRPV As New AbrirReportViewer
        oRPV.LarguraFormulario = 820
        oRPV.AlturaFormulario = 560
        oRPV.ArquivoRelatorio = "ProdutosVendidosGarcom.rdlc"
        oRPV.DataSource = "DB_ComandaDataSet1_AuxRel01"
        oRPV.NomeParametros = nParameters
        oRPV.ValorParametros = sParameters
        oRPV.StringSql = String.Format("SELECT * FROM AuxRel01 WHERE Id = {0} ORDER BY Nome", Id_Relatorio)
        oRPV.TituloFormulario = sTitulo
        oRPV.AbrirfrmReportViewer()

    End Sub


#End Region

#Region "Relatórios de Estoque"

    ' ******************************************************************************************************************
    Public Sub RelatorioInventario()

        Dim sTitulo As String = My.Resources.R33_TIT_PRINCIPAL
        Dim dDataIni As Date = DateAdd(DateInterval.Month, -1, Today)
        Dim dDataFim As Date = dDataIni
        Dim oRel As New Relatorios
        ' The chosen date only appears in the title. The query below always lists current stock
        ' with no date filter.
        If Not (oRel.SelecionaPeriodo(dDataIni, dDataFim, sTitulo, 5, sTitulo)) Then
            Exit Sub
        End If

        Dim nParameters As String() = {"Empresa", "Titulo"}
        ' Ten spaces separate the inventory caption from the date in the title parameter.
        Dim sParameters As String() = {gsNomeEmpresa, My.Resources.R33_TIT_INVENTARIO.Trim & Space(10) & DataStr(dDataFim, False, False, False)}
        Dim oRPV As New AbrirReportViewer
        oRPV.LarguraFormulario = 700
        oRPV.AlturaFormulario = 530
        oRPV.ArquivoRelatorio = "Inventario.rdlc"
        oRPV.DataSource = "DB_ComandaDataSet1_qry_Inventario"
        oRPV.NomeParametros = nParameters
        oRPV.ValorParametros = sParameters
        ' Only products with positive stock are listed, and Valor is stock times current cost: 12
        ' units at 3.50 give 42.00.
        oRPV.StringSql = "SELECT p.Id_Produto, p.Nome, u.Unidade, p.Estoque, p.PrecoCusto, (p.Estoque * p.PrecoCusto) AS Valor " & _
                         "FROM Produtos AS p " & _
                         "INNER JOIN Unidade_Medidas AS u ON u.Id_Un = p.Id_Un " & _
                         "WHERE p.Estoque > 0 " & _
                         "ORDER BY p.Nome;"
        oRPV.TituloFormulario = sTitulo
        oRPV.AbrirfrmReportViewer()

    End Sub

    ' ******************************************************************************************************************
    Public Sub RelatorioQuantidadeAComprar()

        Dim sTitulo As String = My.Resources.R34_TIT_PRINCIPAL.Trim() & Space(1) & My.Resources.R34_TIT_EM.Trim()
        sTitulo = sTitulo & Space(1) & DataStr(Today, False, False, False)
        Dim nParameters As String() = {"Empresa", "Titulo"}
        Dim sParameters As String() = {gsNomeEmpresa, sTitulo}
        Dim oRPV As New AbrirReportViewer
        oRPV.LarguraFormulario = 840
        oRPV.AlturaFormulario = 550
        oRPV.ArquivoRelatorio = "RelatorioQuantidadeComprar.rdlc"
        oRPV.DataSource = "DB_ComandaDataSet1_qry_Produtos"
        oRPV.NomeParametros = nParameters
        oRPV.ValorParametros = sParameters
        ' No dialog is used. A product appears only if stock control is on, a minimum is set,
        ' stock is below it, and the maximum exceeds the minimum. Minimum 10, stock 4 and maximum
        ' 30 qualify; a maximum equal to the minimum excludes the product.
        oRPV.StringSql = _
            "SELECT p.Id_Produto, p.Nome, u.Unidade, p.Estoque, p.EstoqueMinimo, p.EstoqueMaximo " & _
            "FROM Produtos AS p " & _
            "INNER JOIN Unidade_Medidas AS u ON u.Id_Un = p.Id_Un " & _
            "WHERE p.ControlarEstoque AND (p.EstoqueMinimo > 0 AND (p.EstoqueMinimo > p.Estoque) AND (p.EstoqueMaximo > p.EstoqueMinimo)) " & _
            "ORDER BY p.Nome;"
        oRPV.TituloFormulario = My.Resources.R34_TIT_PRINCIPAL.Trim
        oRPV.AbrirfrmReportViewer()
    End Sub

#End Region

#Region "Relatórios de Contas Correntes"


    ' ******************************************************************************************************************
    Public Sub ExtratoContaCorrente(ByVal bAtualizaSaldoCC As Boolean)

        '*******************************************************************************************************************
        ' Se solicitado, atualiza os saldos de todos os clientes
        '*******************************************************************************************************************
        If bAtualizaSaldoCC Then
            Dim cn As OleDb.OleDbConnection = Nothing
            Oper_Registros.AtualizaSaldosTodoCC(cn, False)
        End If
        '*******************************************************************************************************************

        Dim oRel As New Relatorios
        ' The cash-closing time sets the boundaries of the default statement period.
        Dim sTime_FechamentoCaixa As String = oRel.GetHoraFechamentoCaixa()
        oRel = Nothing

        Dim Data0 As Date
        Data0 = Date.Today
        Dim DataIni As Date = DateAdd(DateInterval.Month, -1, Data0)
        DataIni = DataInicioMes(DataIni)
        Dim DataFim As Date = Date.Today
        DataFim = DateAdd(DateInterval.Day, 1, DataFim)
        ' Both defaults keep their date and take the closing time through a round trip of
        ' ToShortDateString and CDate, which both use the current culture. The end becomes
        ' tomorrow at the closing time.
        DataFim = CDate(DataFim.ToShortDateString & " " & sTime_FechamentoCaixa)
        DataIni = CDate(DataIni.ToShortDateString & " " & sTime_FechamentoCaixa)
        ' Adding one second puts the start just after a closing instant, so that instant is not
        ' counted in two consecutive periods.
        DataIni = DateAdd(DateInterval.Second, 1, DataIni)

        Dim nId_Cliente As Integer = -1
        Dim sNomeCliente As String = String.Empty
        Dim sCodigoCliente As String = String.Empty
        Dim sSubTitulo As String = String.Empty

        Dim frmExt As New frmSelecExtrato
        frmExt.Data_Inicial = DataIni
        frmExt.Data_Final = DataFim
        ' The dialog gets the default period and may return a different client and dates; on any
        ' result other than OK nothing is generated.
        Dim res As DialogResult = frmExt.ShowDialog()

        If res = Windows.Forms.DialogResult.OK Then
            nId_Cliente = frmExt.Id_Cliente
            sNomeCliente = frmExt.NomeCliente
            sCodigoCliente = frmExt.CodigoCliente
            DataIni = frmExt.Data_Inicial
            DataFim = frmExt.Data_Final
            frmExt.Dispose()

            ' Gera DataTable para alimentação do ReportViewer
            Dim oDataTable As DataTable = GeraDataTableExtratoCC(nId_Cliente, DataIni, DataFim)

            ' Parâmetros do ReportViewer
            sSubTitulo = DataStr(DataIni, True, False, False) & _Prep_a_ & DataStr(DataFim, True, False, False)
            Dim nParameters As String() = {"NomeCliente", "CodigoCliente", "Periodo"}
            Dim sParameters As String() = {sNomeCliente, sCodigoCliente, sSubTitulo}

            Dim oRPV As New AbrirReportViewer
            oRPV.LarguraFormulario = 700
            oRPV.AlturaFormulario = 540
            oRPV.ArquivoRelatorio = "ExtratoCtaCorrente.rdlc"
            oRPV.DataSource = "DB_ComandaDataSet1_ContaCorrente"
            oRPV.NomeParametros = nParameters
            oRPV.ValorParametros = sParameters
            ' The viewer receives a ready DataTable, and StringSql is left empty in this case.
            oRPV.oDataTable = oDataTable
            oRPV.StringSql = String.Empty
            oRPV.TituloFormulario = My.Resources.R35_TIT_PRINCIPAL.Trim
            oRPV.AbrirfrmReportViewer()
        Else
            frmExt.Dispose()
        End If

    End Sub
    ' ******************************************************************************************************************
    Private Function GeraDataTableExtratoCC(ByVal Id_Cliente As Integer, ByVal DataInicio As Date, ByVal DataFinal As Date) As DataTable

        ' Os dados do extrato são carregados em um DataTable, onde é incluída a linha de saldo anterior
        ' e removidos os lançamentos anteriores ao período.

        Dim sql As String = String.Format("SELECT * FROM ContaCorrente " & _
                                          "WHERE (Id_Cliente = {0} AND Data <= {1}) " & _
                                          "ORDER BY Data, Id", Id_Cliente, DataSql(DataFinal, False, "#"))
        Dim cn As OleDb.OleDbConnection = Nothing
        Dim oData As DataTable = New DataTable

        If AbreConexaoBancoDados(cn, True, Nothing) Then
            ' Preenchimento do DataTable com as informações do Extrato conforme o SQL
            Dim odam As New OleDb.OleDbDataAdapter(sql, cn)
            ' Every entry up to DataFinal is loaded, including earlier ones, because the opening
            ' balance is read from those rows.
            odam.Fill(oData)
            cn.Close()

            Dim dSaldo As Decimal = 0
            Dim NovaLinha As DataRow
            ' Rows are ordered by Data then Id, so the loop stops at the first entry inside the
            ' period.
            For Each linha As DataRow In oData.Rows
                If (linha.Field(Of DateTime)("Data")) >= DataInicio Then
                    Exit For
                End If
                ' Saldo holds a running balance, so the last row before DataInicio gives the
                ' opening balance: entries dated 10th and 20th with Saldo 50 and 80, and a start
                ' on the 25th, give 80.
                dSaldo = linha.Field(Of Decimal)("Saldo")
            Next

            ' A zero opening balance adds no "Saldo Anterior" row.
            If dSaldo <> 0 Then
                NovaLinha = oData.NewRow
                With NovaLinha
                    .Item("Id") = 0
                    .Item("Id_Cliente") = Id_Cliente
                    ' The balance row carries the period's date at midnight and Id 0, so in the
                    ' Data, Id sort it comes before other entries with that same timestamp.
                    .Item("Data") = DataInicio.Date
                    .Item("Historico") = "Saldo Anterior"
                    .Item("Valor") = 0
                    .Item("Saldo") = dSaldo
                    .Item("Controle") = "S"
                End With
                oData.Rows.Add(NovaLinha)
                ' Select with a sort, followed by Clear and Merge, rebuilds the table with only
                ' the rows that pass the filter, in date and Id order.
                Dim dt2 As DataTable = oData.Select("Data >= " & DataSql(DataInicio, False, "#"), "Data ASC, Id ASC").CopyToDataTable
                oData.Clear()
                oData.Merge(dt2)
                dt2.Dispose()
            End If
            ' With no opening balance the rows before the period are dropped all the same.
            For Each linha As DataRow In oData.Select("Data < " & DataSql(DataInicio, False, "#"))
                ' Select returns a separate array, so removing its rows from oData.Rows while
                ' looping over it is allowed.
                oData.Rows.Remove(linha)
            Next

        End If

        ' If the connection cannot be opened, an empty DataTable with no columns is returned.
        Return oData

    End Function

    ' ******************************************************************************************************************
    Public Sub RelatorioSaldoContaCorrente()

        ' Transfere os saldos de conta corrente
        Oper_Registros.TransfereSaldoCCorrente()

        ' Chama o Relatório
        Dim sTitulo As String = My.Resources.R36_TIT_PRINCIPAL.Trim
        Dim nParameters As String() = {"Empresa", "Titulo"}
        Dim sParameters As String() = {gsNomeEmpresa, sTitulo}
        Dim oRel As New AbrirReportViewer
        oRel.LarguraFormulario = 700
        oRel.AlturaFormulario = 580
        oRel.ArquivoRelatorio = "ResumoSaldoCCorrente.rdlc"
        oRel.DataSource = "DB_ComandaDataSet1_Clientes"
        oRel.NomeParametros = nParameters
        oRel.ValorParametros = sParameters
        ' Saldo is read after TransfereSaldoCCorrente has run. Only clients whose Id_Cliente
        ' exceeds 200000 and whose balance is non-zero are listed.
        oRel.StringSql = String.Format("SELECT ct.Codigo, ct.Nome, ct.Saldo " & _
                                       "FROM Clientes AS ct " & _
                                       "WHERE (ct.Id_Cliente > {0} AND ct.Saldo <> 0) " & _
                                       "ORDER BY ct.Nome", 200000)
        oRel.TituloFormulario = sTitulo
        oRel.AbrirfrmReportViewer()

    End Sub


#End Region

    ''' <summary>
    ''' The value only tags one report's rows in the shared work tables; each report wipes those
    ''' tables first.
    ''' </summary>
    Public Function GeraNumeroAleatorio() As Integer
        Dim num As Integer = 0
        Dim rdn As New Random
        ' A new Random is created on each call, and Next returns a non-negative Integer below
        ' Integer.MaxValue.
        num = rdn.Next()
        Return num
    End Function

End Class

''' <summary>
''' Keeps a rolling set of numbered backups by renaming the database file in place.
''' </summary>
Public Class RenameDB

    ''' <summary>
    ''' Returns True after the rename chain finishes; any exception shows a message and returns
    ''' False, and renames already done stay as they are.
    ''' </summary>
    Public Shared Function Renomear(ByVal FileName As String, Optional Extensao As String = "BK") As Boolean
        ' Renomeia o arquivo de banco de dados para a extensão de backup
        ' Sempre manterá até 9 backups, numerados de 1 a 9
        Try
            ' Everything after the last dot is replaced with the extension, so Comanda.mdb becomes
            ' Comanda.BK, and copies are named Comanda.BK1 to Comanda.BK9.
            Dim sFileNameBK As String = FileName.Substring(0, FileName.LastIndexOf("."c) + 1) & Extensao
            ' RenameFile takes a bare file name, not a path, so the folder is stripped here.
            Dim sNameOnly As String = sFileNameBK.Substring(sFileNameBK.LastIndexOf("\"c) + 1)
            ' The loop runs from 9 down to 1 so that each target name is already free: BK9 is
            ' deleted, BK8 becomes BK9, and so on down to BK1 becoming BK2.
            For I As Integer = 9 To 1 Step -1
                If File.Exists(sFileNameBK & I.ToString) Then
                    If I = 9 Then
                        My.Computer.FileSystem.DeleteFile(sFileNameBK & I.ToString)
                    Else
                        My.Computer.FileSystem.RenameFile(sFileNameBK & I.ToString, sNameOnly & (I + 1).ToString)
                    End If
                End If
            Next
            ' Renaming the live file to BK1 last leaves no file under its original name; the
            ' caller must create or copy one after this returns.
            My.Computer.FileSystem.RenameFile(FileName, sNameOnly & "1")
            Return True
        Catch ex As Exception
            MessageBox.Show(My.Resources.C06_MSG_ERRO_RENOMEAR_DB.Trim & vbNewLine & ex.Message, My.Resources.ALL_TIT_ERRO, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

End Class


''' <summary>
''' All callers share one set of permission flags through the static local array in GetPermissao.
''' </summary>
Public Class ReservaPermissao

    ' Reserva os Array de Permissões para ser utilizado por outros Forms
    Public Shared Sub GetPermissao(ByRef maPermissao As Boolean(), ByVal origem As Integer, _
                                   Optional ByVal cn As OleDb.OleDbConnection = Nothing, Optional ByVal id_nivel As Integer = 0, _
                                   Optional ByVal id_papel As Integer = 1)

        ' Guarda permissão da referência com tamanho padrão Static (vale para todas as instâncias de Forms)
        Static aPermissao(8) As Boolean

        ' Carrega Permissões da origem 0=TelaPrincipal ; 1=Tela Configuração
        If origem = 0 Then
            ' Carrega Permissões se a origem for de TelaPrincipal
            Permissao.LerPermissoesComanda(cn, id_nivel, id_papel, aPermissao)

        ElseIf origem = 1 Then
            ' Carrega Permissões se a origem for a ConfigPermissao de Config
            If id_nivel = 0 Then
                ' With id_nivel 0, element 8 is simply replaced by the extra permission read from
                ' the database.
                aPermissao(8) = Permissao.LerPermissaoExtra(cn)
            Else
                ' For other levels the flag can only be kept or cleared, never set. AndAlso also
                ' skips the database read when the flag is already False.
                aPermissao(8) = (aPermissao(8) AndAlso Permissao.LerPermissaoExtra(cn))
            End If

        End If

        ' Arrays are reference types, so the caller receives the static array itself; writes
        ' through maPermissao change what later calls return, and any origem other than 0 or 1
        ' returns it unchanged.
        maPermissao = aPermissao

    End Sub

End Class
