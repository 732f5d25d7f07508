''' <summary>
''' J36, J37, J42–J54, J89 and the A4 list printouts of J07, J08, J10, J34: the 40-column reports on screen
''' (frmMonitor, "No monitor" checked) and the A4 reports in frmReportView, on sales and closings made in SQL.
''' </summary>
Public Class RelatoriosTests
    Implements IDisposable

    Public Sub New()
        ' AmbienteTeste.Novo returns the working folder the program will use, and the layouts are
        ' copied there.
        Dim pasta As String = AmbienteTeste.Novo()
        ' frmReportView looks for the layout in the working folder, then in Application.StartupPath: under the
        ' test host that is the host's folder, not Comanda.exe's, so the layouts shipped beside Comanda.exe go
        ' into the working folder.
        For Each layout As String In IO.Directory.GetFiles(IO.Path.GetDirectoryName(GetType(MDIParent1).Assembly.Location), "*.rdlc")
            IO.File.Copy(layout, IO.Path.Combine(pasta, IO.Path.GetFileName(layout)))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied to an array first, because closing a form removes it from the
        ' collection and would break an enumeration over the live collection. Closing every window
        ' keeps one test's report windows out of the next test's Single lookups.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            f.Close()
        Next
    End Sub

#Region "Data"

    ''' <summary>A closed account in Faturamento: total, money (item 1), credit card (item 2), table service, waiter, courier.</summary>
    Private Shared Sub Fatura(ByVal data As Date, ByVal conta As Integer, ByVal dinheiro As Decimal, ByVal cartao As Decimal,
                              Optional ByVal comissao As Decimal = 0, Optional ByVal taxaEntrega As Decimal = 0, Optional ByVal motoboy As Integer = 0)
        ' TotalConta is the sum of the two payments; for example, 100 in money and 50 by card give
        ' 150. Comissao is the table service, TaxaEntrega the delivery fee and Id_MotoBoy its
        ' courier.
        Sql("INSERT INTO Faturamento (Data, Id_Conta, TotalConta, Valor01, Valor02, Comissao, TaxaEntrega, Id_MotoBoy) " &
            "VALUES (@Data, @Conta, @Total, @V1, @V2, @Comissao, @Taxa, @Moto)",
            "@Data", data, "@Conta", conta, "@Total", dinheiro + cartao, "@V1", dinheiro, "@V2", cartao,
            "@Comissao", comissao, "@Taxa", taxaEntrega, "@Moto", motoboy)
    End Sub

    ''' <summary>An item of a closed account (ComandaFechada).</summary>
    Private Shared Sub Vendido(ByVal data As Date, ByVal produto As Integer, ByVal quantidade As Double, ByVal preco As Decimal,
                               Optional ByVal garcom As Integer = 1, Optional ByVal controle As String = ".")
        ' Every item goes on account 1 and closes at the moment it was sold (DataEncerramento
        ' equals Data). Controle '.' is a normal item; the tests pass '*' for a cancelled one,
        ' which the reports leave out.
        Sql("INSERT INTO ComandaFechada (Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data, Id_Garcom, DataEncerramento) " &
            "VALUES (@Controle, 1, @Produto, @Quant, @Preco, @Data, @Garcom, @Data2)",
            "@Controle", controle, "@Produto", produto, "@Quant", quantidade, "@Preco", preco, "@Data", data, "@Garcom", garcom, "@Data2", data)
    End Sub

    Private Shared Sub Produtos()
        ' Cerveja and Picanha are stock-controlled (ControlarEstoque -1), with tax rates 18 and 7;
        ' Refrigerante is not controlled and shares rate 18. Picanha's Id_Un 1 shows as KG.
        ' Cerveja's stock of 3 is below its minimum of 10, and Picanha's 12.5 is above its 5.
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Preco, Id_Un, ControlarEstoque, Estoque, PrecoCusto, EstoqueMinimo, EstoqueMaximo, Aliquota) VALUES " &
            "(1, 'Cerveja', 8.5, 0, -1, 3, 4.25, 10, 48, '18'), (2, 'Picanha', 89.9, 1, -1, 12.5, 45, 5, 20, '7'), " &
            "(3, 'Refrigerante', 6, 0, 0, 0, 2.5, 0, 0, '18')")
    End Sub

    Private Shared Sub Garcons()
        Sql("INSERT INTO Garcons (Id_Garcom, Nome, Id_Papel, Sexo, Matricula, Desativado) VALUES (1, 'João', 4, 'M', '11', 0), (2, 'Maria', 4, 'F', '12', 0)")
    End Sub

#End Region

#Region "Screens"

    ''' <summary>Answers frmSelecaoPeriodoData (SelecionaIntervalo) with the given interval.</summary>
    Private Shared Function Intervalo(ByVal inicio As Date, ByVal fim As Date) As Action(Of Form)
        Return Sub(f)
                   ' Sets both ends of the interval on the selection window and accepts it.
                   Dim sel As frmSelecaoPeriodoData = CType(f, frmSelecaoPeriodoData)
                   sel.Data_Inicial = inicio
                   sel.Data_Final = fim
                   Tela.Controle(Of Button)(f, "Aceitar_Button").PerformClick()
               End Sub
    End Function

    ''' <summary>Answers frmSelecaoData (SelecionaPeriodo) with a day of the month wanted.</summary>
    Private Shared Function Mes(ByVal dia As Date) As Action(Of Form)
        Return Sub(f)
                   Dim sel As frmSelecaoData = CType(f, frmSelecaoData)
                   ' The day is set both on the property and on the picker; the report then covers
                   ' that day's month, as the header 30/11/2025 for 1 November shows in the
                   ' inventory test.
                   sel.Data_Inicial = dia
                   Tela.Controle(Of DateTimePicker)(f, "Data_DateTimePicker").Value = dia
                   Tela.Controle(Of Button)(f, "Aceitar_Button").PerformClick()
               End Sub
    End Function

    ''' <summary>The lines of the screen report (frmMonitor), trimmed.</summary>
    Private Shared Function Monitor() As List(Of String)
        ' Single requires exactly one screen report window. Lines are trimmed so StartsWith and
        ' EndsWith match whatever the 40-column padding.
        Dim f As frmMonitor = Application.OpenForms.OfType(Of frmMonitor).Single
        Return f.ListBox1.Items.Cast(Of Object).Select(Function(l) l.ToString.Trim).ToList
    End Function

    Private Shared Function Linha(ByVal linhas As List(Of String), ByVal inicio As String) As String
        ' Single fails unless exactly one line starts with the prefix, so each prefix must pick
        ' out one line.
        Return linhas.Single(Function(l) l.StartsWith(inicio))
    End Function

    ''' <summary>The report window: its text boxes, its grid (formatted cells) and its total line.</summary>
    Private Class Relatorio
        Public Titulo, Cabecalho, Totais As String
        Public Colunas As List(Of String)
        Public Linhas As List(Of String())

        Public Sub New()
            ' DoEvents first lets the report window finish showing and fill its grid before its
            ' controls are read.
            Application.DoEvents()
            Dim f As frmReportView = Application.OpenForms.OfType(Of frmReportView).Single
            Titulo = Tela.Controle(Of Label)(f, "Titulo").Text
            Cabecalho = Tela.Controle(Of Label)(f, "Cabecalho").Text
            Totais = Tela.Controle(Of Label)(f, "Totais").Text
            Dim grade As DataGridView = Tela.Controle(Of DataGridView)(f, "Grade")
            Colunas = grade.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToList
            ' FormattedValue gives each cell as shown, so amounts compare as text such as "51,00".
            Linhas = grade.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue)).ToArray).ToList
        End Sub

        Public Function Celula(ByVal linha As Integer, ByVal coluna As String) As String
            ' IndexOf returns -1 for a header that is not on the grid, and the array lookup then
            ' throws.
            Return Linhas(linha)(Colunas.IndexOf(coluna))
        End Function
    End Class

#End Region

#Region "40 columns on screen (J44–J51, J89)"

    <Fact>
    Public Sub Acumulado_no_caixa_mostra_cada_item_e_o_total()
        ' Money of 250 plus card of 100.50 makes the 350,50 total line.
        Sql("UPDATE SaldoCaixa SET Valor01 = 250, Valor02 = 100.5, UltimaRetirada = @R, UltimoMovimento = @M WHERE Id = 1",
            "@R", #3/10/2025 6:00:00 AM#, "@M", #3/10/2025 10:30:00 PM#)
        ' Visual Basic needs Call to invoke a method directly on a New expression as a statement.
        Tela.Responde(Sub() Call New Relatorios().RelatorioAcumuladoCaixa(True))
        Dim linhas As List(Of String) = Monitor()
        Assert.Empty(Tela.Mensagens)
        Assert.EndsWith("250,00", Linha(linhas, "Dinheiro"))
        Assert.EndsWith("100,50", Linha(linhas, "Cartão de crédito"))
        Assert.EndsWith("350,50", Linha(linhas, "T O T A L"))
    End Sub

    <Fact>
    Public Sub Faturamento_diario_soma_so_o_periodo_escolhido()
        ' The period runs from 6:00:01 to 6:00:00 the next morning, so the 1 AM sale of 3/11
        ' counts and the 9 PM one does not. Money 100 + 30 = 130, card 50, total 180, service 15 +
        ' 3 = 18.
        Fatura(#3/10/2025 8:00:00 PM#, 1, 100, 50, 15)
        Fatura(#3/11/2025 1:00:00 AM#, 2, 30, 0, 3)
        Fatura(#3/11/2025 9:00:00 PM#, 3, 999, 999)  ' next business day
        Tela.Responde(Sub() Call New Relatorios().RelatorioResumoFaturamento(1, True),
                      Intervalo(#3/10/2025 6:00:01 AM#, #3/11/2025 6:00:00 AM#))
        Dim linhas As List(Of String) = Monitor()
        Assert.EndsWith("130,00", Linha(linhas, "Dinheiro"))
        Assert.EndsWith("50,00", Linha(linhas, "Cartão de crédito"))
        Assert.EndsWith("180,00", Linha(linhas, Global.Comanda.My.Resources.R10_TIT_TOTAL_FATURADO.Trim))
        Assert.EndsWith("18,00", Linha(linhas, Global.Comanda.My.Resources.R10_TIT_SERVICO_DE_MESA.Trim))
    End Sub

    <Fact>
    Public Sub Faturamento_de_periodo_sem_vendas_mostra_total_zero_sem_erro()
        ' The only sale is in March and the period asked for is in April, so the total line must
        ' read 0,00 with no message.
        Fatura(#3/10/2025 8:00:00 PM#, 1, 100, 50)
        Tela.Responde(Sub() Call New Relatorios().RelatorioResumoFaturamento(1, True),
                      Intervalo(#4/10/2025 6:00:01 AM#, #4/11/2025 6:00:00 AM#))
        Assert.Empty(Tela.Mensagens)
        Assert.EndsWith("0,00", Linha(Monitor(), Global.Comanda.My.Resources.R10_TIT_TOTAL_FATURADO.Trim))
    End Sub

    <Fact>
    Public Sub Resumo_mensal_por_garcom_soma_a_taxa_de_servico_do_mes()
        Garcons()
        ' March gives João 20 + 10 = 30 and Maria 8; Maria's 50 on 2 April is outside the month of
        ' 15 March, so the total is 38.
        Sql("INSERT INTO TaxaServico (Data, Id_Garcom, Id_Conta, Total, Valor) VALUES " &
            "('2025-03-05 21:00:00', 1, 1, 200, 20), ('2025-03-20 21:00:00', 1, 2, 100, 10), " &
            "('2025-03-21 21:00:00', 2, 3, 80, 8), ('2025-04-02 21:00:00', 2, 3, 500, 50)")
        Tela.Responde(Sub() Call New Relatorios().RelatorioResumoGarcom(2, True), Mes(#3/15/2025#))
        Dim linhas As List(Of String) = Monitor()
        Assert.EndsWith("30,00", Linha(linhas, "João"))
        Assert.EndsWith("8,00", Linha(linhas, "Maria"))
        Assert.EndsWith("38,00", Linha(linhas, "TOTAL"))
    End Sub

    <Fact>
    Public Sub Resumo_diario_por_conta_soma_o_total_de_cada_conta()
        Sql("INSERT INTO Contas (Id_Conta, Nome) VALUES (1, 'Mesa 1'), (2, 'Mesa 2')")
        ' Mesa 1 has 150 + 20 = 170, Mesa 2 has 35.90 by card only, and the total is 205.90.
        Fatura(#3/10/2025 8:00:00 PM#, 1, 100, 50)
        Fatura(#3/10/2025 11:00:00 PM#, 1, 20, 0)
        Fatura(#3/10/2025 9:00:00 PM#, 2, 0, 35.9)
        Tela.Responde(Sub() Call New Relatorios().RelatorioResumoConta(1, True),
                      Intervalo(#3/10/2025 6:00:01 AM#, #3/11/2025 6:00:00 AM#))
        Dim linhas As List(Of String) = Monitor()
        Assert.EndsWith("170,00", Linha(linhas, "Mesa 1"))
        Assert.EndsWith("35,90", Linha(linhas, "Mesa 2"))
        Assert.EndsWith("205,90", Linha(linhas, "TOTAL"))
    End Sub

    <Fact>
    Public Sub Totais_das_contas_abertas_com_servico()
        Produtos()
        Sql("INSERT INTO Contas (Id_Conta, Nome, Aberta) VALUES (1, 'Mesa 1', -1), (2, 'Mesa 2', 0)")
        ' Only open accounts count. Mesa 1 has 4 × 8.50 = 34,00 (the '*' Picanha is left out),
        ' service of 10% = 3,40, and a total of 37,40; Mesa 2 is closed and has no line.
        Sql("INSERT INTO Comanda (Controle, Id_Conta, Id_Produto, Quantidade, Preco, TaxaServico, Data) VALUES " &
            "('.', 1, 1, 4, 8.5, 10, '2025-03-10 20:00:00'), ('*', 1, 2, 1, 89.9, 10, '2025-03-10 20:05:00'), " &
            "('.', 2, 2, 1, 89.9, 10, '2025-03-10 20:10:00')")
        Tela.Responde(Sub() Call New Relatorios().RelatorioTotalContaAbertas(True))
        Dim mesa1 As String = Linha(Monitor(), "Mesa 1")
        ' Skip(2) drops the two words of the name "Mesa 1", leaving the three amounts.
        Assert.Equal({"34,00", "3,40", "37,40"}, mesa1.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Skip(2).ToArray)
        Assert.DoesNotContain(Monitor(), Function(l) l.StartsWith("Mesa 2"))
    End Sub

    <Fact>
    Public Sub Resumo_da_taxa_de_entrega_por_motoboy()
        Sql("INSERT INTO MotoBoys (Id, Nome) VALUES (1, 'Carlos'), (2, 'Pedro')")
        ' Fees inside the day are Carlos 5 + 7.5 = 12,50 and Pedro 4,00, for a total of 16,50;
        ' Pedro's 99 on 3/12 falls outside.
        Fatura(#3/10/2025 8:00:00 PM#, 1, 40, 0, 0, 5, 1)
        Fatura(#3/10/2025 9:00:00 PM#, 2, 60, 0, 0, 7.5, 1)
        Fatura(#3/10/2025 9:30:00 PM#, 3, 25, 0, 0, 4, 2)
        Fatura(#3/12/2025 9:30:00 PM#, 3, 25, 0, 0, 99, 2)
        Tela.Responde(Sub() Call New Relatorios().RelatorioResumoTaxaEntrega(True),
                      Intervalo(#3/10/2025 6:00:01 AM#, #3/11/2025 6:00:00 AM#))
        Dim linhas As List(Of String) = Monitor()
        Assert.EndsWith("12,50", Linha(linhas, "Carlos"))
        Assert.EndsWith("4,00", Linha(linhas, "Pedro"))
        Assert.EndsWith("16,50", Linha(linhas, "TOTAL"))
    End Sub

    <Fact>
    Public Sub Resumo_dos_impostos_por_aliquota()
        Produtos()
        ' Rate 18 covers Cerveja 10 × 8.5 = 85 plus Refrigerante 5 × 6 = 30, which is 115,00, and
        ' 18% of it is 20,70. Rate 7 covers Picanha 2 × 89.9 = 179,80 (the '*' item is left out),
        ' and 7% is 12.586, shown as 12,59. The total is 33,29.
        Vendido(#3/10/2025 8:00:00 PM#, 1, 10, 8.5)
        Vendido(#3/11/2025 8:00:00 PM#, 3, 5, 6)
        Vendido(#3/12/2025 8:00:00 PM#, 2, 2, 89.9)
        Vendido(#3/12/2025 8:10:00 PM#, 2, 1, 89.9, 1, "*")
        Tela.Responde(Sub() Call New Relatorios().RelatorioResumoImpostos(True),
                      Intervalo(#3/1/2025 6:00:01 AM#, #4/1/2025 6:00:00 AM#))
        Dim linhas As List(Of String) = Monitor()
        Assert.Equal({"18", "115,00", "20,70"}, Linha(linhas, "18").Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
        ' The trailing space in "7 " keeps the prefix to the line whose first field is exactly 7.
        Assert.Equal({"7", "179,80", "12,59"}, Linha(linhas, "7 ").Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
        Assert.EndsWith("33,29", Linha(linhas, "TOTAL"))
    End Sub

#End Region

#Region "A4 reports (J36, J37, J42, J43, J52–J54)"

    <Fact>
    Public Sub Produtos_vendidos_soma_quantidade_e_valor_do_periodo()
        Produtos()
        ' Cerveja 4 + 2 = 6 at 8.50 gives 51,00, and Picanha 1.5 × 89.90 gives 134,85 in KG; the
        ' cancelled and April items are left out, so the total is 185,85.
        Vendido(#3/10/2025 8:00:00 PM#, 1, 4, 8.5)
        Vendido(#3/10/2025 9:00:00 PM#, 1, 2, 8.5)
        Vendido(#3/10/2025 9:05:00 PM#, 2, 1.5, 89.9)
        Vendido(#3/10/2025 9:10:00 PM#, 2, 1, 89.9, 1, "*")   ' cancelled item
        Vendido(#4/10/2025 9:00:00 PM#, 3, 9, 6)              ' out of the period
        Tela.Responde(Sub() Call New RelatoriosA4().RelatorioResumoProdutosVendidos(False),
                      Intervalo(#3/1/2025 6:00:01 AM#, #4/1/2025 6:00:00 AM#))
        Assert.Empty(Tela.Mensagens)
        Dim r As New Relatorio
        Assert.Equal({"Cerveja", "Picanha"}, r.Linhas.Select(Function(l) l(r.Colunas.IndexOf("Produto"))))
        Assert.Equal("6", r.Celula(0, "Quantidade"))
        Assert.Equal("51,00", r.Celula(0, "Valor"))
        Assert.Equal("1,5", r.Celula(1, "Quantidade"))
        Assert.Equal("KG", r.Celula(1, "Un."))
        Assert.Equal("134,85", r.Celula(1, "Valor"))
        Assert.Contains("Valor: 185,85", r.Totais)
    End Sub

    <Fact>
    Public Sub Faturamento_dia_a_dia_de_periodo_sem_vendas_abre_vazio_sem_erro()
        ' A March sale and a May period give an empty grid, yet the header still shows the start
        ' date.
        Fatura(#3/10/2025 8:00:00 PM#, 1, 100, 50)
        Tela.Responde(Sub() Call New RelatoriosA4().RelatorioFaturamentoDiaDia(),
                      Intervalo(#5/1/2025#, #6/1/2025#))
        Assert.Empty(Tela.Mensagens)
        Dim r As New Relatorio
        Assert.Empty(r.Linhas)
        Assert.Contains("01/05/2025", r.Cabecalho)
    End Sub

    <Fact>
    Public Sub Produtos_vendidos_com_custos_mostra_o_custo_das_quantidades()
        Produtos()
        ' Cost is quantity times PrecoCusto: Cerveja 4 × 4.25 = 17,00 and Picanha 2 × 45 = 90,00,
        ' for a total of 107,00.
        Vendido(#3/10/2025 8:00:00 PM#, 1, 4, 8.5)
        Vendido(#3/10/2025 9:05:00 PM#, 2, 2, 89.9)
        Tela.Responde(Sub() Call New RelatoriosA4().RelatorioResumoProdutosVendidos(True),
                      Intervalo(#3/1/2025 6:00:01 AM#, #4/1/2025 6:00:00 AM#))
        Dim r As New Relatorio
        Assert.Equal("17,00", r.Celula(0, "Valor custo"))
        Assert.Equal("90,00", r.Celula(1, "Valor custo"))
        Assert.Contains("Valor custo: 107,00", r.Totais)
    End Sub

    <Fact>
    Public Sub Faturamento_dia_a_dia_uma_linha_por_dia_com_as_formas_de_pagamento()
        ' The two sales on 10 March merge into one row (money 120, card 50, total 170), and 12
        ' March gives a second row (75); the total is 245,00.
        Fatura(#3/10/2025 8:00:00 PM#, 1, 100, 50)
        Fatura(#3/10/2025 9:00:00 PM#, 2, 20, 0)
        Fatura(#3/12/2025 9:00:00 PM#, 3, 0, 75)
        Tela.Responde(Sub() Call New RelatoriosA4().RelatorioFaturamentoDiaDia(),
                      Intervalo(#3/1/2025#, #4/1/2025#))
        Assert.Empty(Tela.Mensagens)
        Dim r As New Relatorio
        Assert.Equal("Dinheiro", r.Colunas(1))
        Assert.Equal("Cartão de crédito", r.Colunas(2))
        Assert.Equal(2, r.Linhas.Count)
        Assert.Equal({"10/03/2025", "120,00", "50,00"}, r.Linhas(0).Take(3))
        Assert.Equal("170,00", r.Celula(0, "Total"))
        Assert.Equal("75,00", r.Celula(1, "Total"))
        Assert.Contains("Total: 245,00", r.Totais)
    End Sub

    <Fact>
    Public Sub Produtos_vendidos_por_garcom_so_os_do_garcom()
        Produtos()
        Garcons()
        ' Waiter 1 sold Cerveja and waiter 2 sold Picanha, so the report for Maria (2) lists only
        ' her Picanha at 89,90.
        Vendido(#3/10/2025 8:00:00 PM#, 1, 4, 8.5, 1)
        Vendido(#3/10/2025 8:10:00 PM#, 2, 1, 89.9, 2)
        Tela.Responde(Sub() Call New RelatoriosA4().RelatorioResumoProdutosVendidosGarcom(2, "Maria"),
                      Intervalo(#3/1/2025 6:00:01 AM#, #4/1/2025 6:00:00 AM#))
        Dim r As New Relatorio
        Assert.Contains("Garçom: Maria", r.Cabecalho)
        Assert.Equal("Picanha", r.Celula(0, "Produto"))
        Assert.Single(r.Linhas)
        Assert.Equal("89,90", r.Celula(0, "Valor"))
    End Sub

    <Fact>
    Public Sub Inventario_lista_o_estoque_valorizado()
        Produtos()
        ' Stock value is Estoque × PrecoCusto for controlled products: Cerveja 3 × 4.25 = 12,75
        ' and Picanha 12.5 × 45 = 562,50, for a total of 575,25. Refrigerante is not controlled
        ' and has no row. Choosing 1 November puts the month's last day, 30/11/2025, in the
        ' header.
        Tela.Responde(Sub() Call New RelatoriosA4().RelatorioInventario(), Mes(#11/1/2025#))
        Dim r As New Relatorio
        Assert.Contains("30/11/2025", r.Cabecalho)
        Assert.Equal({"Cerveja", "Picanha"}, r.Linhas.Select(Function(l) l(r.Colunas.IndexOf("Produto"))))
        Assert.Equal("12,75", r.Celula(0, "Valor"))
        Assert.Equal("562,50", r.Celula(1, "Valor"))
        Assert.Contains("Valor: 575,25", r.Totais)
    End Sub

    <Fact>
    Public Sub Quantidade_a_comprar_lista_o_que_esta_abaixo_do_minimo()
        Produtos()
        ' Only Cerveja is below its minimum (3 < 10); the quantity to buy fills it up to the
        ' maximum, 48 − 3 = 45.
        Tela.Responde(Sub() Call New RelatoriosA4().RelatorioQuantidadeAComprar())
        Assert.Empty(Tela.Mensagens)
        Dim r As New Relatorio
        Assert.Single(r.Linhas)
        Assert.Equal("Cerveja", r.Celula(0, "Produto"))
        Assert.Equal("45", r.Celula(0, "Comprar"))
    End Sub

    <Fact>
    Public Sub Relatorio_de_saldos_da_conta_corrente()
        Sql("INSERT INTO Clientes (Id_Cliente, Codigo, Nome) VALUES (200001, '101', 'Ana Souza'), (200002, '102', 'Bruno Lima'), (200003, '103', 'Caio')")
        ' Each client's balance is the Saldo of the latest entry: Ana 130,50 and Bruno 42, for a
        ' total of 172,50. Caio has no entries and no row.
        Sql("INSERT INTO ContaCorrente (Id_Cliente, Data, Historico, Valor, Saldo) VALUES " &
            "(200001, '2025-03-01 12:00:00', 'Conta 5', 150.5, 150.5), (200001, '2025-03-05 12:00:00', 'Pagamento', -20, 130.5), " &
            "(200002, '2025-03-02 12:00:00', 'Conta 3', 42, 42)")
        Tela.Responde(Sub() Call New RelatoriosA4().RelatorioSaldoContaCorrente())
        Dim r As New Relatorio
        Assert.Equal({"Ana Souza", "Bruno Lima"}, r.Linhas.Select(Function(l) l(r.Colunas.IndexOf("Cliente"))))
        Assert.Equal("130,50", r.Celula(0, "Saldo"))
        Assert.Contains("Saldo: 172,50", r.Totais)
    End Sub

    ''' <summary>The statement of a period: the opening balance, then the entries of the period only.</summary>
    Private Shared Function Extrato(ByVal codigo As String, ByVal inicio As Date, ByVal fim As Date) As Action(Of Form)
        Return Sub(f)
                   Dim sel As frmSelecExtrato = CType(f, frmSelecExtrato)
                   Dim caixa As TextBox = Tela.Controle(Of TextBox)(f, "Codigo_TextBox")
                   caixa.Text = codigo
                   ' OnLostFocus is protected, so it is invoked through reflection to raise
                   ' LostFocus as if the user had left the code box; this happens before the dates
                   ' are set and Aceitar is clicked.
                   GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(caixa, {EventArgs.Empty})
                   sel.Data_Inicial = inicio
                   sel.Data_Final = fim
                   Tela.Controle(Of Button)(f, "Aceitar_Button").PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub Extrato_da_conta_corrente_com_saldo_anterior()
        Sql("INSERT INTO Clientes (Id_Cliente, Codigo, Nome) VALUES (200001, '101', 'Ana Souza')")
        ' The February entry comes before the period, so its balance of 150,50 opens the statement
        ' as Saldo Anterior; then -100 gives 50,50 and +80 gives 130,50.
        Sql("INSERT INTO ContaCorrente (Id_Cliente, Data, Historico, Valor, Saldo) VALUES " &
            "(200001, '2025-02-10 12:00:00', 'Conta 5', 150.5, 150.5), (200001, '2025-03-05 12:00:00', 'Pagamento', -100, 50.5), " &
            "(200001, '2025-03-10 20:00:00', 'Conta 7', 80, 130.5)")
        Tela.Responde(Sub() Call New RelatoriosA4().ExtratoContaCorrente(False), Extrato("101", #3/1/2025#, #4/1/2025#))
        Dim r As New Relatorio
        Assert.Contains("101 - Ana Souza", r.Cabecalho)
        Assert.Equal({"Saldo Anterior", "Pagamento", "Conta 7"}, r.Linhas.Select(Function(l) l(r.Colunas.IndexOf("Histórico"))))
        Assert.Equal("150,50", r.Celula(0, "Saldo"))
        Assert.Equal("130,50", r.Celula(2, "Saldo"))
    End Sub

    <Fact>
    Public Sub Extrato_com_saldo_anterior_zero_mostra_so_o_periodo()
        Sql("INSERT INTO Clientes (Id_Cliente, Codigo, Nome) VALUES (200001, '101', 'Ana Souza')")
        ' The balance before March is 100 − 100 = 0, so no opening row is expected, only the March
        ' entry.
        Sql("INSERT INTO ContaCorrente (Id_Cliente, Data, Historico, Valor, Saldo) VALUES " &
            "(200001, '2025-02-10 12:00:00', 'Conta 5', 100, 100), (200001, '2025-02-20 12:00:00', 'Pagamento', -100, 0), " &
            "(200001, '2025-03-10 20:00:00', 'Conta 7', 80, 80)")
        Tela.Responde(Sub() Call New RelatoriosA4().ExtratoContaCorrente(False), Extrato("101", #3/1/2025#, #4/1/2025#))
        Dim r As New Relatorio
        Assert.Equal({"Conta 7"}, r.Linhas.Select(Function(l) l(r.Colunas.IndexOf("Histórico"))))
    End Sub

#End Region

#Region "A4 list printouts of the registration screens (J07, J08, J10, J34)"

    ''' <summary>Opens the registration screen and clicks its A4 print button.</summary>
    Private Shared Sub ImprimeA4(ByVal f As Form, Optional ByVal botao As String = "BindingNavigatorPrint2")
        ' The form is shown first so that its Load runs before its print button is clicked.
        f.Show()
        Tela.Controle(Of ToolStrip)(f, "BindingNavigator1").Items(botao).PerformClick()
    End Sub

    <Fact>
    Public Sub Lista_A4_das_contas()
        ' Account 2 is written before account 1, yet the first row is account 1, and its 12.5 rate
        ' prints as 12,50.
        Sql("INSERT INTO Contas (Id_Conta, Nome, Ocupante, TaxaServico) VALUES (2, 'Mesa 2', '', 10), (1, 'Mesa 1', 'Família Silva', 12.5)")
        Tela.Responde(Sub() ImprimeA4(New frmCadastroContas))
        Dim r As New Relatorio
        Assert.Equal("Cadastro de contas", r.Titulo)
        Assert.Equal({"1", "Mesa 1", "Família Silva", "12,50"}, r.Linhas(0))
        Assert.Equal(2, r.Linhas.Count)
    End Sub

    <Fact>
    Public Sub Lista_A4_dos_produtos()
        Produtos()
        Tela.Responde(Sub() ImprimeA4(New frmCadastroProdutos))
        Dim r As New Relatorio
        Assert.Equal({"Cerveja", "Picanha", "Refrigerante"}, r.Linhas.Select(Function(l) l(r.Colunas.IndexOf("Produto"))))
        Assert.Equal("89,90", r.Celula(1, "Preço"))
    End Sub

    <Fact>
    Public Sub Lista_A4_dos_garcons()
        Garcons()
        Tela.Responde(Sub() ImprimeA4(New frmCadastroGarcons))
        Dim r As New Relatorio
        Assert.Equal({"João", "Maria"}, r.Linhas.Select(Function(l) l(r.Colunas.IndexOf("Nome"))))
        Assert.Equal("12", r.Celula(1, "Matrícula"))
    End Sub

    <Fact>
    Public Sub Lista_A4_dos_clientes()
        Sql("INSERT INTO Clientes (Id_Cliente, Codigo, Nome, Telefone, Municipio, UF) VALUES (200001, '101', 'Ana Souza', '3333-4444', 'Recife', 'PE')")
        ' The clients screen uses BindingNavigatorPrint1 for its A4 list instead of the default
        ' button.
        Tela.Responde(Sub() ImprimeA4(New frmCadastroClientes, "BindingNavigatorPrint1"))
        Dim r As New Relatorio
        Assert.Equal({"101", "Ana Souza", "", "3333-4444", "Recife", "PE", "0,00"}, r.Linhas.Single)
    End Sub

#End Region

End Class
