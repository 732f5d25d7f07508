Imports System.IO
Imports System.Reflection

''' <summary>
''' J04–J06, J56–J66, J73–J75, J88: administration, settings and utilities. Each test drives the
''' screen (or the MDIParent1 menu handler) with the program's own code on a fresh database.
''' </summary>
Public Class AdminTests

#Region "Auditoria (J56)"

    ''' <summary>
    ''' Seeds closed bills for two bill numbers, then checks that the audit grid of closed bills
    ''' narrows to one of them through its filter box and sums the value column of what remains.
    ''' </summary>
    <Fact>
    Public Sub Auditoria_de_comandas_encerradas_filtra_e_soma_a_coluna_valor()
        AmbienteTeste.Novo()
        ' The product rows give the closed-bill lines the product ids they point to.
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Preco) VALUES (1, 'Café', 4), (2, 'Bolo', 9)")
        ' Bill 7 has two lines (2 × 4 and 1 × 9) and bill 8 has one (3 × 4), so the unfiltered
        ' grid holds 3 rows and the filter on 7 leaves 2.
        Sql("INSERT INTO ComandaFechada (Id_Comanda, Data, Id_Conta, Id_Produto, Quantidade, Preco, TaxaServico, Controle, DataEncerramento) VALUES " &
            "(7, #3/2/2026 12:00:00#, 5, 1, 2, 4, 10, '', #3/2/2026 13:00:00#), (7, #3/2/2026 12:05:00#, 5, 2, 1, 9, 10, '', #3/2/2026 13:00:00#), " &
            "(8, #3/2/2026 14:00:00#, 6, 1, 3, 4, 10, '', #3/2/2026 15:00:00#)")

        ' The menu handler is run on a main window that is created but never shown; its clicks are
        ' driven through PerformClick.
        Dim principal As New MDIParent1
        Tela.Responde(Sub() principal.TabelaComandasEncerradas_ToolStripMenuItem.PerformClick())
        ' Single also asserts that exactly one query grid opened, so a leftover grid from another
        ' step would fail here.
        Dim grade As frmGradeConsulta = Application.OpenForms.OfType(Of frmGradeConsulta).Single
        Try
            ' Lets the grid's pending window messages run before its rows are counted.
            Application.DoEvents()
            Assert.Equal(3, grade.DataGridView1.RowCount)
            ' Column 0 (Id_Comanda) is the clicked one: the filter box proposes "[Id_Comanda] = ".
            Tela.Responde(Sub() grade.BindingNavigatorFiltroRegistros.PerformClick(),
                          Sub(f) Responde(f, "7", True))
            ' Only bill 7's two lines are left once the filter text becomes "[Id_Comanda] = 7",
            ' because Responde keeps the proposed text when acrescenta is True.
            Assert.Equal(2, grade.DataGridView1.RowCount)
            Assert.True(grade.ToolStripLabel2.Visible)
            ' The label shows the sum of the value column for the filtered rows: 2 × 4 + 1 × 9 =
            ' 17, written with a decimal comma as "17,00".
            Assert.Equal("17,00", grade.ToolStripLabel2.Text)
            ' No message box may have been raised anywhere in the audit flow.
            Assert.Empty(Tela.Mensagens)
        Finally
            ' Closed in Finally so a failed assertion does not leave the grid open for the next
            ' test, where Single would then find two grids.
            grade.Close()
            principal.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens each of the other audit tables from the menu and checks that each one has rows and the
    ''' column heading expected for it.
    ''' </summary>
    <Fact>
    Public Sub Auditoria_abre_as_demais_tabelas_com_seus_titulos()
        AmbienteTeste.Novo()
        ' One row is seeded in each table the four menu items read, so every grid must show at
        ' least one row.
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Preco) VALUES (1, 'Café', 4)")
        Sql("INSERT INTO Garcons (Id_Garcom, Nome) VALUES (3, 'Zeca')")
        Sql("INSERT INTO Comanda (Data, Id_Conta, Id_Produto, Quantidade, Preco, TaxaServico) VALUES (Now, 5, 1, 2, 4, 10)")
        Sql("INSERT INTO Faturamento (Data, Id_Conta, Conta, TotalConta, Valor01, Id_Garcom) VALUES (Now, 5, 'Mesa 05', 8, 8, 3)")
        Sql("INSERT INTO TaxaServico (Data, Id_Garcom, Id_Conta, Id_Comanda, Total, Valor) VALUES (Now, 3, 5, 7, 8, 0.8)")

        Dim principal As New MDIParent1
        ' The loop runs the same open, read, close steps for the four menu items in turn.
        For Each item As ToolStripMenuItem In {principal.TabelaComandasAbertas_ToolStripMenuItem, principal.TabelaFaturamento_ToolStripMenuItem,
                                               principal.TabelaAcumuladoCaixa_ToolStripMenuItem, principal.TabelaTaxaDeServico_ToolStripMenuItem}
            ' The item variable is captured fresh by each iteration's lambda, so each click goes
            ' to that iteration's item.
            Tela.Responde(Sub() item.PerformClick())
            Dim grade As frmGradeConsulta = Application.OpenForms.OfType(Of frmGradeConsulta).Single
            Application.DoEvents()
            ' Headings are joined with "|" so a single Contains check can look for one heading
            ' among all of them.
            Dim colunas As String = String.Join("|", grade.DataGridView1.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
            Dim linhas As Integer = grade.DataGridView1.RowCount
            ' The grid is closed before the asserts so the next iteration's Single sees only its
            ' own grid, even when this iteration's checks would fail.
            grade.Close()
            ' The item's name is the failure message, telling which table came up empty.
            Assert.True(linhas >= 1, item.Name)
            ' Only three of the four items have a heading check; the open-bills table is checked
            ' only for its row count.
            Select Case item.Name
                Case "TabelaFaturamento_ToolStripMenuItem" : Assert.Contains("Dinheiro", colunas)
                Case "TabelaAcumuladoCaixa_ToolStripMenuItem" : Assert.Contains("Dinheiro", colunas)
                Case "TabelaTaxaDeServico_ToolStripMenuItem" : Assert.Contains("Nome", colunas)
            End Select
        Next
        ' Messages are checked after all four tables, so a box raised by any of them fails the
        ' test.
        principal.Dispose()
        Assert.Empty(Tela.Mensagens)
    End Sub

    ''' <summary>
    ''' Asks for the totals of closed accounts in a chosen period and checks that only the bill
    ''' closed inside that period is summed.
    ''' </summary>
    <Fact>
    Public Sub Totais_das_contas_encerradas_no_periodo_escolhido()
        AmbienteTeste.Novo()
        Sql("INSERT INTO Contas (Id_Conta, Nome) VALUES (5, 'Mesa 05')")
        ' Bill 7 is 2 × 10 with a service rate of 10, giving 20 + 2 = 22; bill 9 (1 × 50) closed
        ' outside the period entered below and must not count.
        Sql("INSERT INTO ComandaFechada (Id_Comanda, Data, Id_Conta, Id_Produto, Quantidade, Preco, TaxaServico, Controle, DataEncerramento) VALUES " &
            "(7, #3/2/2026 12:00:00#, 5, 1, 2, 10, 10, '', #3/2/2026 13:00:00#), (9, #2/1/2026 12:00:00#, 5, 1, 1, 50, 10, '', #2/1/2026 13:00:00#)")

        Dim principal As New MDIParent1
        ' The period screen is filled only after it has finished opening, through Depois, then
        ' accepted, which opens the result grid.
        Tela.Responde(Sub() principal.TotaisContasEncerradasToolStripMenuItem.PerformClick(),
                      Sub(f) Depois(f, Sub()
                                           Tela.Controle(Of DateTimePicker)(f, "DataInicial_DateTimePicker").Value = #3/1/2026#
                                           Tela.Controle(Of DateTimePicker)(f, "DataFinal_DateTimePicker").Value = #3/31/2026#
                                           Tela.Controle(Of Button)(f, "Aceitar_Button").PerformClick()
                                       End Sub))
        Dim grade As frmGradeConsulta = Application.OpenForms.OfType(Of frmGradeConsulta).Single
        Try
            Application.DoEvents()
            ' Each row becomes "account|total" with the total formatted to two places, so both the
            ' account line and the period total line can be compared as strings.
            Dim linhas = grade.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Conta").Value.ToString & "|" & CDec(r.Cells("Total").Value).ToString("0.00")).ToList
            ' The period total equals the single account's 22,00 because bill 9 was left out.
            Assert.Equal({"Mesa 05|22,00", "Totais do Período Selecionado:|22,00"}, linhas)
        Finally
            grade.Close()
            principal.Dispose()
        End Try
    End Sub

#End Region

#Region "Processamentos (J57, J58)"

    ''' <summary>
    ''' Checks that zeroing the service rate touches only the account typed into the prompt.
    ''' </summary>
    <Fact>
    Public Sub Zerar_taxa_de_servico_de_uma_conta()
        AmbienteTeste.Novo()
        ' Two open-bill lines with the same rate, on accounts 5 and 6; only account 5 is named at
        ' the prompt, and the confirmation is answered Yes.
        Sql("INSERT INTO Comanda (Data, Id_Conta, Id_Produto, Quantidade, Preco, TaxaServico) VALUES (Now, 5, 1, 1, 10, 10), (Now, 6, 1, 1, 10, 10)")

        Dim principal As New MDIParent1
        Tela.Responde(Sub() principal.ZerarTaxaServicoConta_ToolStripMenuItem.PerformClick(),
                      Sub(f) Responde(f, "5"),
                      Tela.Botao(Windows.Forms.DialogResult.Yes))
        principal.Dispose()

        ' Account 5's rate became 0.
        Assert.Equal(0D, Valor("SELECT TaxaServico FROM Comanda WHERE Id_Conta = 5"))
        ' Account 6 keeps its 10, showing the update was limited to the account given.
        Assert.Equal(10D, Valor("SELECT TaxaServico FROM Comanda WHERE Id_Conta = 6"))
    End Sub

    ''' <summary>
    ''' Builds an old-layout database next to the current one and runs the version migration,
    ''' bringing over only the registers, then checks that each one arrived in the new tables.
    ''' </summary>
    <Fact>
    Public Sub Migracao_de_versao_traz_produtos_contas_e_clientes_do_banco_antigo()
        ' The old file name is built from the program's database folder, which AmbienteTeste.Novo
        ' sets up for this test.
        AmbienteTeste.Novo()
        ' An old (version 1.1) database as frmMigraVersao reads it, beside the current one.
        Dim antigo As String = m_Inicial.gsPastaBancoDados & "\Comanda.MDB"
        ' The file is created empty at that path before the connection is opened to it.
        File.WriteAllBytes(antigo, New Byte() {})
        ' The connection is typed Object because AbreConexaoBancoDados fills it in through its
        ' first argument.
        Dim cn As Object = Nothing
        ' The connection string points the provider at the old file, and the returned flag must be
        ' True before any table is built.
        Assert.True(Global.Comanda.Conexao.AbreConexaoBancoDados(cn, False, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & antigo & ";"))
        ' The connection is closed in Finally, even if a statement fails, so the migration below
        ' can open the same file.
        Try
            For Each comando As String In {
                "CREATE TABLE Parametros (Id INTEGER, VersaoBanco INTEGER, Empresa TEXT(50))",
                "INSERT INTO Parametros VALUES (1, 80, 'Bar do Zé')",
                "CREATE TABLE Itens_Caixa (Id INTEGER, Nome TEXT(30), Ordem INTEGER, Desativado BIT, SomarNoCaixa BIT, RetiradaParcial BIT, Retificadora BIT, ValeTroco BIT, ContaCorrente BIT, ExtraConta BIT)",
                "INSERT INTO Itens_Caixa VALUES (1, 'Dinheiro', 1, False, True, False, False, False, False, False)",
                "INSERT INTO Itens_Caixa VALUES (2, 'Cheque', 2, False, True, False, False, False, False, False)",
                "CREATE TABLE Grupos (Id_Grupo INTEGER, Grupo TEXT(30), Icone TEXT(30), EnviarPedido BIT)",
                "INSERT INTO Grupos VALUES (1, 'Bebidas', 'bebida', True)",
                "CREATE TABLE Obs_Pedidos (Id_Obs INTEGER, Id_Grupo INTEGER, Obs TEXT(50))",
                "INSERT INTO Obs_Pedidos VALUES (1, 1, 'Sem gelo')",
                "CREATE TABLE [Local] (Id_Local INTEGER, [Local] TEXT(30), EnviarRelatorio BIT, SaltoFinal INTEGER, TempoCancelarPedido INTEGER, OndeEnviarPedido INTEGER)",
                "INSERT INTO [Local] VALUES (1, 'CAIXA', False, 5, 10, 0)",
                "CREATE TABLE LocalTerminal (Id_Terminal INTEGER, Id_LocalFK INTEGER, Impressora TEXT(255), Fonte TEXT(50), TamanhoFonte INTEGER)",
                "CREATE TABLE Garçons (Id_Garçom INTEGER, Nome TEXT(40), Matricula TEXT(12), CI TEXT(25), CPF TEXT(14), Sexo TEXT(1), Id_Device TEXT(8))",
                "INSERT INTO Garçons VALUES (3, 'Zeca', '003', '', '', 'M', '')",
                "CREATE TABLE Clientes (Id_Cliente INTEGER, Nome TEXT(40), PessoaJuridica BIT, CPF TEXT(18), CI TEXT(20), Endereço TEXT(60), Bairro TEXT(25), Municipio TEXT(25), UF TEXT(2), CEP TEXT(9), Telefone TEXT(15), Celular TEXT(15), Email TEXT(50), Obs TEXT(60), TaxaEntrega CURRENCY, TxServiço REAL)",
                "INSERT INTO Clientes VALUES (1200005, 'Ana Souza', False, '', '', 'Rua A, 1', 'Centro', 'Cidade', 'SP', '', '', '', '', '', 5, 10)",
                "CREATE TABLE Contas (Id_Conta INTEGER, Nome TEXT(30), Aberta BIT, Impressa BIT, FecharConta BIT, Desativada BIT, Numero INTEGER, Ocultar BIT, Ocupante TEXT(40), QuantPessoas INTEGER, Id_Garçom INTEGER, TaxaServiço REAL)",
                "INSERT INTO Contas VALUES (12, 'Mesa 12', False, False, False, False, 0, False, '', 0, 3, 10)",
                "CREATE TABLE Produtos (Id_Produto INTEGER, Nome TEXT(25), Preço CURRENCY, Id_Local INTEGER, Id_Grupo INTEGER, EnviarPedido BIT, ObsPedido BIT, ControlarEstoque BIT, Aliquota TEXT(5), Estoque DOUBLE, PreçoCusto CURRENCY, IncideTxServiço BIT, Icone2 TEXT(30), Cod_Barra TEXT(13), Desativado BIT)",
                "INSERT INTO Produtos VALUES (101, 'Cerveja', 8.5, 1, 1, True, False, False, '', 0, 4, True, 'bebida.ico', '', False)",
                "CREATE TABLE ContaCorrente (Id_Cliente INTEGER, Data DATETIME, Historico TEXT(50), Valor CURRENCY, Saldo CURRENCY, Controle TEXT(1))",
                "CREATE TABLE Dispositivos (Id_Device TEXT(8))",
                "CREATE TABLE MotoBoys (Id INTEGER, Nome TEXT(40), CI TEXT(20), Endereco TEXT(60), Bairro TEXT(25), Municipio TEXT(25), UF TEXT(2), CEP TEXT(9), Telefone TEXT(15), TelefoneMovel TEXT(15))",
                "CREATE TABLE Faturamento (Id INTEGER, Id_Conta INTEGER)",
                "CREATE TABLE ComandaFechada (Id INTEGER, Id_Conta INTEGER)",
                "CREATE TABLE Comanda (Id INTEGER, Id_Conta INTEGER)"}
                ' Each statement runs on its own, in the order listed, so every table exists
                ' before its rows are inserted.
                Oper_Dados.ExecutaSQL(cn, comando)
            Next
        Finally
            cn.Close()
        End Try

        ' The migration screen is opened from the main window's menu, like the other tools.
        Dim principal As New MDIParent1
        ' Inside the screen: the proposed source path is checked, the history import is turned
        ' off, Accept runs the migration and Cancel then closes the screen.
        Tela.Responde(Sub() principal.MigracaoDeVersao_ToolStripMenuItem.PerformClick(),
                      Sub(f) Depois(f, Sub()
                                           ' The screen must propose the old file it found in the
                                           ' database folder as the one to import.
                                           Assert.Equal(antigo, Tela.Controle(Of TextBox)(f, "DBImportar_TextBox").Text)
                                           ' Only the registers: the old history is not brought.
                                           Tela.Controle(Of CheckBox)(f, "ImportarLancamentos_CheckBox").Checked = False
                                           Tela.Controle(Of Button)(f, "Aceitar_Button").PerformClick()
                                           Tela.Controle(Of Button)(f, "Cancelar_Button").PerformClick()
                                       End Sub))
        ' The main window is disposed before the asserts so it holds no further state while the
        ' new database is read back.
        principal.Dispose()

        ' Only the summary of the tables is shown.
        Assert.Contains("Tabela Produtos importada com sucesso.", Tela.Mensagens.Single)
        Assert.Equal("Cerveja", Valor("SELECT Nome FROM Produtos WHERE Id_Produto = 101"))
        ' The old price column holds 8.5, and Valor returns numbers as Decimal, so it compares
        ' with 8.5D.
        Assert.Equal(8.5D, Valor("SELECT Preco FROM Produtos WHERE Id_Produto = 101"))
        Assert.Equal("Mesa 12", Valor("SELECT Nome FROM Contas WHERE Id_Conta = 12"))
        ' The old client id is looked up through the new Codigo column, compared as text.
        Assert.Equal("Ana Souza", Valor("SELECT Nome FROM Clientes WHERE Codigo = '1200005'"))
        Assert.Equal("Zeca", Valor("SELECT Nome FROM Garcons WHERE Id_Garcom = 3"))
        ' The old parameters' company name ends up in the Contribuinte record.
        Assert.Equal("Bar do Zé", Valor("SELECT Nome FROM Contribuinte WHERE Id = 1"))
        ' The migration marks the new parameters as migrated.
        Assert.True(CBool(Valor("SELECT CtrMigracaoVersao FROM Parametros WHERE Id = 1")))
    End Sub

#End Region

#Region "Utilitários (J59–J63)"

    ''' <summary>
    ''' Runs the test-data cleanup with the day's provisional password and checks that open bills,
    ''' billing and stock are cleared while a copy of the old data is kept.
    ''' </summary>
    <Fact>
    Public Sub Limpar_lancamentos_de_teste_com_a_senha_diaria()
        ' The folder returned by Novo is kept to look for the copy made before the cleanup.
        Dim pasta As String = AmbienteTeste.Novo()
        Sql("INSERT INTO Comanda (Data, Id_Conta, Id_Produto, Quantidade, Preco) VALUES (Now, 5, 1, 1, 10)")
        Sql("INSERT INTO Faturamento (Data, Id_Conta, TotalConta, Valor01) VALUES (Now, 5, 10, 10)")
        ' A stock of 12 gives the cleanup something to set back to 0.
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Estoque) VALUES (1, 'Café', 12)")
        ' The whole flow runs inside Licenca, so it gets the master password the program computes
        ' for this installation.
        Licenca(Sub(mestra)
                    ' The provisional password of the day, worked out from the master password.
                    Dim diaria As String = CalculaSenhaAlternativa.SenhaAlternativa(Today, mestra, 11)
                    Dim f As New frmUtilitarios
                    ' The form is shown first so that its labels can take the click.
                    Tela.Responde(Sub() f.Show())
                    ' The responders follow the order the windows appear: the login prompt, then
                    ' the Yes of the confirmation.
                    Tela.Responde(Sub() Clica(f.LimparLancamentosTesteDB_Label),
                                  Entrada("admin", diaria),
                                  Tela.Botao(Windows.Forms.DialogResult.Yes))
                    ' The form is closed inside the Licenca action, before the database is read
                    ' back.
                    f.Close()
                End Sub)

        ' Last is used because earlier messages may have been shown in the same flow.
        Assert.Equal("Os lançamentos de teste foram apagados do banco de dados.", Tela.Mensagens.Last)
        ' COUNT(*) comes back through Valor as a Decimal, hence 0D.
        Assert.Equal(0D, Valor("SELECT COUNT(*) FROM Comanda"))
        Assert.Equal(0D, Valor("SELECT COUNT(*) FROM Faturamento"))
        ' The product row remains, with its stock of 12 set to 0.
        Assert.Equal(0D, Valor("SELECT Estoque FROM Produtos WHERE Id_Produto = 1"))
        ' The data from before the cleanup is kept in a copy.
        Assert.True(File.Exists(Path.Combine(pasta, "DB_Comanda_Testes.MDB")))
    End Sub

    ''' <summary>
    ''' Checks that a wrong administrator password is refused and that a retry with the right one
    ''' reprints the receipt of a closed bill.
    ''' </summary>
    <Fact>
    Public Sub Senha_de_administrador_errada_e_recusada_e_o_cupom_e_reemitido()
        AmbienteTeste.Novo()
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Preco) VALUES (1, 'Café', 4)")
        Sql("INSERT INTO Contas (Id_Conta, Nome) VALUES (5, 'Mesa 05')")
        ' Receipt number 3 is what the reprint has to show.
        Sql("INSERT INTO ComandaFechada (Id_Comanda, Data, Id_Conta, Id_Produto, Quantidade, Preco, TaxaServico, Controle, NumeroCupom, DataEncerramento) VALUES " &
            "(7, #3/2/2026 12:00:00#, 5, 1, 2, 4, 10, '', 3, #3/2/2026 13:00:00#)")
        ' The cash station prints the bill (on the default printer, the PDF queue).
        Sql("UPDATE Locais SET EnviarRelatorio = -1 WHERE Nome = 'CAIXA'")
        ' The PDF files present before printing are recorded, so TextoImpresso can pick out only
        ' the one this test makes.
        Dim antes As HashSet(Of String) = ExternosTests.PdfsAgora()
        ' This test needs no Licenca wrapper; only the administrator password dialog guards this
        ' utility.
        Dim f As New frmUtilitarios
        Tela.Responde(Sub() f.Show())
        ' Responders in order: the password dialog, the OK of the rejection message box, then the
        ' bill-number prompt answered with 7.
        Tela.Responde(Sub() Clica(f.EmiteCupomContaEncerrada_Label),
                      Sub(s) Depois(s, Sub()
                                           ' The wrong password is sent first and refused, then
                                           ' the same dialog is filled again with the right one.
                                           Tela.Controle(Of TextBox)(s, "SenhaAdmin").Text = "errada"
                                           Tela.Controle(Of Button)(s, "OK").PerformClick()
                                           Tela.Controle(Of TextBox)(s, "SenhaAdmin").Text = "admin"
                                           Tela.Controle(Of Button)(s, "OK").PerformClick()
                                       End Sub),
                      Tela.Botao(Windows.Forms.DialogResult.OK),
                      Sub(i) Responde(i, "7"))
        ' The form is closed before the printed text is read.
        f.Close()

        ' The rejection is the first message of the flow.
        Assert.Equal("A senha do administrador principal não confere.", Tela.Mensagens.First)
        ' The new PDF's text is searched for the total line, which marks the receipt.
        Dim texto As String = ExternosTests.TextoImpresso(antes, "Total R$")
        ' The receipt number 3 is printed padded to four digits, as "N.: 0003".
        Assert.Contains("N.: 0003", texto)
        Assert.Contains("Café", texto)
    End Sub

    ''' <summary>
    ''' Checks that deleting the billing of a closed bill also takes its amount out of the cash
    ''' balance and marks the bill.
    ''' </summary>
    <Fact>
    Public Sub Excluir_faturamento_de_conta_encerrada_acerta_o_caixa()
        AmbienteTeste.Novo()
        ' Closed bill 7 amounts to 2 × 4 = 8, and its billing row below carries the same 8 in
        ' Valor01.
        Sql("INSERT INTO ComandaFechada (Id_Comanda, Data, Id_Conta, Id_Produto, Quantidade, Preco, Controle, NumeroCupom, DataEncerramento) VALUES " &
            "(7, #3/2/2026 12:00:00#, 5, 1, 2, 4, '', 3, #3/2/2026 13:00:00#)")
        Sql("INSERT INTO Faturamento (Data, Id_Conta, Id_Comanda, TotalConta, Valor01) VALUES (#3/2/2026 13:00:00#, 5, 7, 8, 8)")
        ' The cash balance starts at 50 in both Valor01 and Soma, so removing the 8 should leave
        ' 42.
        Sql("UPDATE SaldoCaixa SET PrimeiroMovimento = #3/1/2026 08:00:00#, Valor01 = 50, Soma = 50 WHERE Id = 1")
        Licenca(Sub(mestra)
                    Dim f As New frmUtilitarios
                    Tela.Responde(Sub() f.Show())
                    ' Responders in order: the login prompt answered with the master password,
                    ' then the bill-number prompt answered with 7.
                    Tela.Responde(Sub() Clica(f.ExcluirLancamentoContaEncerrada_Label),
                                  Entrada("admin", mestra),
                                  Sub(i) Responde(i, "7"))
                    f.Close()
                End Sub)

        Assert.Equal("Os lançamentos da conta encerrada foram excluídos.", Tela.Mensagens.Last)
        ' No billing row is left.
        Assert.Equal(0D, Valor("SELECT COUNT(*) FROM Faturamento"))
        ' The closed bill's lines are not deleted; Controle is set to "*" instead.
        Assert.Equal("*", Valor("SELECT Controle FROM ComandaFechada WHERE Id_Comanda = 7"))
        ' 50 − 8 = 42 in the column for that kind of payment.
        Assert.Equal(42D, Valor("SELECT Valor01 FROM SaldoCaixa WHERE Id = 1"))
        ' The sum column drops by the same 8, to 42.
        Assert.Equal(42D, Valor("SELECT Soma FROM SaldoCaixa WHERE Id = 1"))
    End Sub

    ''' <summary>
    ''' Checks that zeroing stock with the master password clears both the current stock and the
    ''' previous balance.
    ''' </summary>
    <Fact>
    Public Sub Zerar_estoque_dos_produtos_com_a_senha_mestra()
        AmbienteTeste.Novo()
        ' Starts from a stock of 12 and a previous balance of 7; both must end at 0.
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Estoque, SaldoAnterior) VALUES (1, 'Café', 12, 7)")
        Licenca(Sub(mestra)
                    Dim f As New frmUtilitarios
                    Tela.Responde(Sub() f.Show())
                    ' Two confirmations surround the login: Yes, then the master password, then
                    ' Yes again.
                    Tela.Responde(Sub() Clica(f.ZerarEstoqueProdutos_Label),
                                  Tela.Botao(Windows.Forms.DialogResult.Yes),
                                  Entrada("admin", mestra),
                                  Tela.Botao(Windows.Forms.DialogResult.Yes))
                    f.Close()
                End Sub)

        Assert.Equal(0D, Valor("SELECT Estoque FROM Produtos WHERE Id_Produto = 1"))
        Assert.Equal(0D, Valor("SELECT SaldoAnterior FROM Produtos WHERE Id_Produto = 1"))
    End Sub

    ''' <summary>
    ''' Checks that deleting inactive clients removes only those with no recent movement and no
    ''' current-account entries.
    ''' </summary>
    <Fact>
    Public Sub Excluir_clientes_inativos_com_a_senha_do_administrador()
        AmbienteTeste.Novo()
        ' Three clients: one with only old movement, one recent, and one old but with a
        ' current-account entry; only the first should go.
        Sql("INSERT INTO Clientes (Id_Cliente, Codigo, Nome, DataUltMov) VALUES (200001, '1', 'Antigo', #1/10/2020#), (200002, '2', 'Recente', Now), (200003, '3', 'Com conta', #1/10/2020#)")
        ' This current-account row is what keeps the third client, despite its old last-movement
        ' date.
        Sql("INSERT INTO ContaCorrente (Id_Cliente, Data, Historico, Valor, Saldo) VALUES (200003, #1/10/2020#, 'Compra', 10, 10)")

        Dim f As New frmUtilitarios
        Tela.Responde(Sub() f.Show())
        ' The inactivity screen is handled first, then the administrator password dialog that its
        ' Excluir button opens.
        Tela.Responde(Sub() Clica(f.ExcluirClientesInativos_Label),
                      Sub(e) Depois(e, Sub()
                                           ' The screen proposes 18 months of inactivity, and the
                                           ' test keeps that value.
                                           Assert.Equal("18", Tela.Controle(Of TextBox)(e, "Meses_TextBox").Text)
                                           Tela.Controle(Of Button)(e, "Excluir_Button").PerformClick()
                                           ' The inactivity screen is closed once its button has
                                           ' been pressed.
                                           e.Close()
                                       End Sub),
                      Sub(s) Depois(s, Sub()
                                           ' Only the administrator password is typed here, with
                                           ' no Licenca wrapper.
                                           Tela.Controle(Of TextBox)(s, "SenhaAdmin").Text = "admin"
                                           Tela.Controle(Of Button)(s, "OK").PerformClick()
                                       End Sub))
        ' The form is closed before the client names are read back.
        f.Close()

        ' The message is the same whether or not anyone was deleted, so the remaining names below
        ' are what prove the effect.
        Assert.Equal("Processada a exclusão de clientes inativos, se for o caso.", Tela.Mensagens.Last)
        ' The names come in Id_Cliente order, so the deleted first client leaves "Recente" then
        ' "Com conta".
        Assert.Equal("Recente,Com conta", String.Join(",", NomesClientes()))
    End Sub

#End Region

#Region "Cópia de segurança e reparo (J64, J65)"

    ''' <summary>
    ''' Makes a backup, changes the data, restores, and checks that the data are as they were when
    ''' the copy was made.
    ''' </summary>
    <Fact>
    Public Sub Copia_de_seguranca_e_restauracao_trazem_de_volta_o_estado_anterior()
        Dim pasta As String = AmbienteTeste.Novo()
        Dim principal As New MDIParent1
        Dim copia As String = Nothing
        ' The backup path the screen proposes is read before the backup runs, so the test can
        ' check that file.
        Tela.Responde(Sub() principal.CopiaDeSegurança_ToolStripMenuItem.PerformClick(),
                      Sub(f) Depois(f, Sub()
                                           copia = Tela.Controle(Of TextBox)(f, "BackupSalvar").Text
                                           Tela.Controle(Of Button)(f, "cmdBackup").PerformClick()
                                           f.Close()
                                       End Sub))
        ' The path is the failure message, so a missing file names itself.
        Assert.True(File.Exists(copia), copia)
        Assert.Equal("Backup realizado com sucesso.", Tela.Mensagens.Last)

        ' A change made after the copy, which the restore must undo.
        Sql("UPDATE Contribuinte SET Nome = 'Depois da cópia' WHERE Id = 1")
        Dim proposta As String = Nothing
        ' The second opening of the screen must propose the copy just made, on its restore tab.
        Tela.Responde(Sub() principal.CopiaDeSegurança_ToolStripMenuItem.PerformClick(),
                      Sub(f) Depois(f, Sub()
                                           ' The last copy is remembered and proposed for the restore.
                                           Tela.Controle(Of TabControl)(f, "TabControl1").SelectedIndex = 1
                                           proposta = Tela.Controle(Of TextBox)(f, "ArquivoBackup").Text
                                           Tela.Controle(Of Button)(f, "cmdRestaurar").PerformClick()
                                           f.Close()
                                       End Sub),
                      Tela.Botao(Windows.Forms.DialogResult.OK))
        ' The main window is disposed before the asserts.
        principal.Dispose()

        ' The restore tab proposed exactly the file the backup tab wrote.
        Assert.Equal(copia, proposta)
        Assert.Equal("Banco de dados restaurado com sucesso.", Tela.Mensagens.Last)
        ' The company name is back to the value it had before the change.
        Assert.Equal("Nome da Empresa", Valor("SELECT Nome FROM Contribuinte WHERE Id = 1"))
        ' The restore leaves this file in the working folder.
        Assert.True(File.Exists(Path.Combine(pasta, "DB_Comanda.BK1")))
    End Sub

    ''' <summary>
    ''' Runs the database repair and checks that the data survive and the repaired database still
    ''' takes writes.
    ''' </summary>
    <Fact>
    Public Sub Reparar_banco_deixa_um_banco_que_funciona()
        Dim pasta As String = AmbienteTeste.Novo()
        Sql("INSERT INTO Contas (Id_Conta, Nome) VALUES (5, 'Mesa 05')")

        Dim principal As New MDIParent1
        ' The single responder presses OK on the box the repair shows.
        Tela.Responde(Sub() principal.ReparaBancoDeDados_ToolStripMenuItem.PerformClick(), Tela.Botao(Windows.Forms.DialogResult.OK))
        principal.Dispose()

        Assert.Equal("Reparo e compactação do banco de dados concluídos com sucesso.", Tela.Mensagens.Last)
        ' The repair leaves this file in the working folder.
        Assert.True(File.Exists(Path.Combine(pasta, "DB_COMANDA.OLD")))
        ' The data written before the repair survived it.
        Assert.Equal("Mesa 05", Valor("SELECT Nome FROM Contas WHERE Id_Conta = 5"))
        ' A write after the repair shows the new file can be updated, and the count of 2 shows no
        ' row was lost or doubled.
        Sql("INSERT INTO Contas (Id_Conta, Nome) VALUES (6, 'Mesa 06')")
        Assert.Equal(2D, Valor("SELECT COUNT(*) FROM Contas"))
    End Sub

    ''' <summary>
    ''' Checks that reading the parameters of an older database with no socket data in the registry
    ''' writes the default port into the settings.
    ''' </summary>
    <Fact>
    Public Sub Banco_de_versao_antiga_sem_a_porta_no_registro_guarda_a_porta_padrao()
        AmbienteTeste.Novo()
        ' The False argument makes the delete pass silently when the key is already missing.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\BRADAFEN Aplicativos\Interface Comanda\DadosSocket", False)
        ' The stored database version is lowered so the parameters are read as those of an older
        ' database.
        Sql("UPDATE Parametros SET VersaoBanco = 21 WHERE Id = 1")

        Dim principal As New MDIParent1
        ' LerDadosParametros is called directly with argument 0, inside Tela.Responde, so that any
        ' box it raises is answered.
        Tela.Responde(Sub() principal.LerDadosParametros(0))
        principal.Dispose()

        ' The port read back from the settings must be the default one the program writes.
        Assert.Equal("6881", AppConfigTrab.LerAppConfig("DataBase", "porta", "", True, ""))
    End Sub

#End Region

#Region "Agendamento de backup (J66, J88)"

    ''' <summary>
    ''' Checks that a due backup schedule makes the copy on the main window's timer tick, once for a
    ''' plain window and once for a window that crosses midnight.
    ''' </summary>
    <Fact>
    Public Sub Agenda_vencida_faz_a_copia_sem_um_clique()
        Dim pasta As String = AmbienteTeste.Novo()
        ' The copy is sent to a subfolder of the working folder, so the file search below covers
        ' it.
        Dim destino As String = Path.Combine(pasta, "Copias")

        Dim agenda As New frmAgendaBackup
        Tela.Responde(Sub() agenda.Show())
        ' Each field goes through Edita so it is the active control while its value changes, as
        ' when a user types in it.
        Edita(agenda, agenda.AgendarCopia_CheckBox, Sub() agenda.AgendarCopia_CheckBox.Checked = True)
        Edita(agenda, agenda.TodosDias_CheckBox, Sub() agenda.TodosDias_CheckBox.Checked = True)
        Edita(agenda, agenda.HoraIni, Sub() agenda.HoraIni.Text = "00:00:00")
        ' A window covering the whole day, so the schedule is due whenever the test runs.
        Edita(agenda, agenda.HoraFim, Sub() agenda.HoraFim.Text = "23:59:59")
        Edita(agenda, agenda.SalvarBackupEm, Sub() agenda.SalvarBackupEm.Text = destino)
        ' OK is pressed the same way, so the last field edited validates before the schedule is
        ' saved.
        Edita(agenda, agenda.Ok_Button, Sub() agenda.Ok_Button.PerformClick())
        Assert.Empty(Tela.Mensagens)
        ' The schedule is stored as a text value in Parametros, and it must read back exactly like
        ' this.
        Assert.Equal("11111111", Valor("SELECT AgendaBackup FROM Parametros WHERE Id = 1"))

        ' The main window's clock tick (status bar timer) runs the schedule: no click on any backup screen.
        Dim principal As New MDIParent1
        ' Timer1_Tick is private and is invoked through reflection, with the main window as
        ' sender; any window it opens is closed by setting its DialogResult to OK.
        Tela.Responde(Sub() GetType(MDIParent1).GetMethod("Timer1_Tick", Privado).Invoke(principal, New Object() {principal, EventArgs.Empty}),
                      Sub(f) f.DialogResult = Windows.Forms.DialogResult.OK)
        principal.Dispose()

        ' The copy's name carries today's date as yyyyMMdd.
        Dim copia As String = Path.Combine(destino, "DB_Comanda_" & Today.ToString("yyyyMMdd") & ".MDB")
        ' On failure the message lists every file under the working folder, to show where the copy
        ' went.
        Assert.True(File.Exists(copia), String.Join(", ", Directory.GetFiles(pasta, "*", SearchOption.AllDirectories)))
        ' Only the date part of the last-backup time is compared, since the time depends on when
        ' the tick ran.
        Assert.Equal(Today, CDate(Valor("SELECT DataUltBackup FROM Parametros WHERE Id = 1")).Date)

        ' A window that crosses midnight, now in its part after midnight (start in an hour, end in half an hour).
        File.Delete(copia)
        ' With the current time at 10:00 the window becomes 11:00 to 10:30: its start is after its
        ' end, so it crosses midnight, and 10:00 lies in the part after midnight.
        Sql("UPDATE Parametros SET HoraIniBackup = @Ini, HoraFimBackup = @Fim WHERE Id = 1",
            "@Ini", TimeOfDay.AddHours(1).ToString("HH:mm:ss"), "@Fim", TimeOfDay.AddMinutes(30).ToString("HH:mm:ss"))
        ' A new main window is created because the first one was disposed after the first tick.
        principal = New MDIParent1
        Tela.Responde(Sub() GetType(MDIParent1).GetMethod("Timer1_Tick", Privado).Invoke(principal, New Object() {principal, EventArgs.Empty}),
                      Sub(f) f.DialogResult = Windows.Forms.DialogResult.OK)
        principal.Dispose()
        ' The copy made in the first part was deleted, so this file can only come from the second
        ' tick.
        Assert.True(File.Exists(copia))
    End Sub

#End Region

#Region "Conexão e configurações (J73, J74)"

    ''' <summary>
    ''' Tests the connection screen, creates a new database from it, saves, and checks that the
    ''' program goes on with that database.
    ''' </summary>
    <Fact>
    Public Sub Dados_de_conexao_testa_implanta_um_banco_novo_e_reconecta()
        Dim pasta As String = AmbienteTeste.Novo()
        Try
            Dim f As New frmBancoDados
            Tela.Responde(Sub() f.Show())
            ' The screen proposes the current database file.
            Assert.Equal("DB_Comanda.MDB", f.BancoDados.Text)

            Tela.Responde(Sub() f.TesteConexao_Button.PerformClick())
            Assert.Equal("Conexão com o banco de dados realizada com sucesso.", Tela.Mensagens.Last)

            ' A new file name, which the next button creates in the working folder.
            f.BancoDados.Text = "Filial.MDB"
            Tela.Responde(Sub() f.ImplantaBanco_Button.PerformClick())
            Assert.True(File.Exists(Path.Combine(pasta, "Filial.MDB")))

            ' Save, and "connect now" answered Yes: the program goes on with the new database.
            Tela.Responde(Sub() f.Salvar_Button.PerformClick(), Tela.Botao(Windows.Forms.DialogResult.Yes))
            ' The screen is closed after saving, before the connection is checked.
            f.Close()
            ' The program's connection string now names the new file.
            Assert.Contains("Filial.MDB", m_Inicial.gsStringConexao)
            ' The name is also saved in the settings read at start-up.
            Assert.Equal("Filial.MDB", AppConfigTrab.LerAppConfig("DataBase", "bancodados", "", True, ""))
            ' A write and read back through the test helpers shows the new database works.
            Sql("UPDATE Contribuinte SET Nome = 'Filial' WHERE Id = 1")
            Assert.Equal("Filial", Valor("SELECT Nome FROM Contribuinte WHERE Id = 1"))
        Finally
            ' The default main window instance is cleared in Finally, so it is reset even when an
            ' assertion fails.
            Global.Comanda.My.MyProject.Forms.MDIParent1 = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Checks that a setting saved from the configuration screen is stored and read back into the
    ''' program's global state, and that the board settings are saved as soon as they are applied.
    ''' </summary>
    <Fact>
    Public Sub Configuracao_salva_muda_o_comportamento_do_programa()
        AmbienteTeste.Novo()
        Try
            Dim f As New frmConfiguracoes
            Tela.Responde(Sub() f.Show())
            ' The receipt model list holds three entries.
            Assert.Equal(3, f.ModeloCupom_ComboBox.Items.Count)
            ' The global flag starts False, so turning True below can only come from the saved
            ' setting.
            Assert.False(m_Inicial.gbLiberarWidthForm)

            ' The tab holding the width checkbox is selected before the checkbox is edited.
            f.TabControl1.SelectedIndex = 2
            Edita(f, f.LiberarLarguraForm_CheckBox, Sub() f.LiberarLarguraForm_CheckBox.Checked = True)
            ' Apply is pressed through Edita too, so the checkbox validates and its binding takes
            ' the value before the save.
            Edita(f, f.AplicarButton, Sub() f.AplicarButton.PerformClick())
            ' Saved and read back by the program (LerDadosParametros): the registers now let their width change.
            Assert.True(CBool(Valor("SELECT LiberarWidthForm FROM Parametros WHERE Id = 1")))
            ' The flag changed in memory as well as in the table.
            Assert.True(m_Inicial.gbLiberarWidthForm)

            ' The board settings (frmConfigQuadroCtas) are saved at once.
            Tela.Responde(Sub() f.ConfigQuadro_Button.PerformClick(),
                          Sub(q) Depois(q, Sub()
                                               Tela.Controle(Of TextBox)(q, "LarguraImagemCta_TextBox").Text = "64"
                                               Tela.Controle(Of Button)(q, "Aplicar_Button").PerformClick()
                                           End Sub))
            ' 64 is stored straight away, without Apply being pressed on the configuration screen.
            Assert.Equal(64D, Valor("SELECT LarguraImagemCta FROM Parametros WHERE Id = 1"))
            ' No message box may be raised by either save.
            Assert.Empty(Tela.Mensagens)
            f.Close()
        Finally
            ' The global flag is shared program state, so it is put back in Finally for the tests
            ' that follow.
            m_Inicial.gbLiberarWidthForm = False
            Global.Comanda.My.MyProject.Forms.MDIParent1 = Nothing
        End Try
    End Sub

#End Region

#Region "Sessão (J04, J05, J06, J75)"

    ''' <summary>
    ''' Checks that the password change refuses a wrong current password, accepts the right one, and
    ''' that the new password works at the next login.
    ''' </summary>
    <Fact>
    Public Sub Alterar_senha_confere_a_atual_e_vale_no_proximo_login()
        AmbienteTeste.Novo()
        Dim f As New frmAlteraSenha
        ' The screen is told which user it is changing before it is shown.
        f.IdUsuario = 1
        f.LoginUsuario = "admin"
        f.NomeUsuario = "Administrador"
        Tela.Responde(Sub() f.Show())
        ' The new password and its repeat are filled once; only the current password is corrected
        ' between the two clicks.
        f.SenhaAtual.Text = "errada"
        f.NovaSenha.Text = "nova1"
        f.SenhaOutraVez.Text = "nova1"
        Tela.Responde(Sub() f.OKButton.PerformClick())
        ' The refusal comes first, and nothing changes.
        Assert.Equal("A senha atual não confere.", Tela.Mensagens.Last)
        f.SenhaAtual.Text = "admin"
        ' The second click uses the same new-password fields with the right current password.
        Tela.Responde(Sub() f.OKButton.PerformClick())
        Assert.Equal("Senha alterada com sucesso.", Tela.Mensagens.Last)

        Dim login As New Login
        ' Origem is set before Confere is called.
        login.Origem = 1
        Dim aceito As Boolean
        ' The login prompt is answered with the new password, and Confere's result is captured
        ' from inside the action.
        Tela.Responde(Sub() aceito = login.Confere(), Entrada("admin", "nova1"))
        Assert.True(aceito)
    End Sub

    ''' <summary>
    ''' Checks that hiding the toolbar is saved for the user at exit and that the next start by the
    ''' same user keeps it hidden.
    ''' </summary>
    <Fact>
    Public Sub Barra_de_ferramentas_escondida_fica_salva_para_o_usuario_ao_sair()
        ' The first start uses a fresh working folder.
        Dim janela As MDIParent1 = Inicia(True, "admin", "admin")
        ' The menu item toggles the toolbar, which starts visible.
        janela.ToolBar_ToolStripMenuItem.PerformClick()
        Assert.False(janela.ToolStrip.Visible)
        Sair()
        ' The toolbar setting is saved per user in Usuarios when the program exits.
        Assert.False(CBool(Valor("SELECT ToolBar FROM Usuarios WHERE Id_Usuario = 1")))
        ' The last login name is saved in the settings as well.
        Assert.Equal("admin", AppConfigTrab.LerAppConfig("Outros", "UltimoLoginUser", "", True, ""))

        ' Next start, same user: the toolbar stays hidden.
        janela = Inicia(False, "admin", "admin")
        Try
            ' The menu check mark and the toolbar agree, and the status bar is unaffected.
            Assert.False(janela.ToolBar_ToolStripMenuItem.Checked)
            Assert.False(janela.ToolStrip.Visible)
            Assert.True(janela.StatusStrip.Visible)
        Finally
            ' The program is closed in Finally so the next test starts with no main window.
            Sair()
        End Try
    End Sub

    ''' <summary>
    ''' Checks that logging off and back in as another user switches the current user and the menu
    ''' caption.
    ''' </summary>
    <Fact>
    Public Sub Logoff_troca_o_usuario()
        Dim janela As MDIParent1 = Inicia(True, "admin", "admin")
        Try
            ' The Windows user name, lowercased and trimmed, is the login of the second user.
            Dim windows As String = Ambiente.UsuarioLogado.ToLower.Trim
            ' The login prompt that opens is answered with that user and password "admin".
            Tela.Responde(Sub() janela.TrocaUsuario_ToolStripMenuItem.PerformClick(), Entrada(windows, "admin"))
            ' The current user id must now be 2.
            Assert.Equal(2, m_Inicial.gidUsuario)
            ' The menu caption shows the user now logged in.
            Assert.Equal("Logoff " & windows, janela.TrocaUsuario_ToolStripMenuItem.Text)
        Finally
            Sair()
        End Try
    End Sub

#End Region

#Region "Ajudantes"
    ''' <summary>Starts the program (a fresh working folder or the current one) and logs in.</summary>
    Private Shared Function Inicia(ByVal pastaNova As Boolean, ByVal usuario As String, ByVal senha As String) As MDIParent1
        ' A fresh folder only when asked; otherwise the folder and what an earlier start saved in
        ' it are reused.
        If pastaNova Then AmbienteTeste.PastaVazia()
        Dim janela As MDIParent1 = AmbienteTeste.Entra(usuario, senha)
        ' Messages raised while logging in are cleared, so the checks that follow see only their
        ' own.
        Tela.Mensagens.Clear()
        Return janela
    End Function

    ''' <summary>Closes the main window (Arquivo ▸ Sair).</summary>
    Private Shared Sub Sair()
        Tela.Responde(Sub()
                          ' The main window is reached through the default form instance, and
                          ' DoEvents lets the closing finish inside the Responde call.
                          Global.Comanda.My.MyProject.Forms.MDIParent1.Sair_ToolStripMenuItem.PerformClick()
                          Application.DoEvents()
                      End Sub)
    End Sub

    ''' <summary>A click on a control (the utilities' labels act as buttons).</summary>
    Private Shared Sub Clica(ByVal c As Control)
        ' Control.OnClick is protected, so it is invoked through reflection; it raises the Click
        ' event that the utilities' labels handle.
        GetType(Control).GetMethod("OnClick", Privado).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs the action with the master password the program works out for this installation
    ''' (RegistroAplicativo.SenhaMestra), which has no registration record: tests stay behind the licence.
    ''' </summary>
    Private Shared Sub Licenca(ByVal acao As Action(Of String))
        ' A fresh RegistroAplicativo computes the master password, and the action receives it as
        ' its argument.
        acao(New RegistroAplicativo().SenhaMestra)
    End Sub

    Private Shared Function NomesClientes() As List(Of String)
        ' A separate connection opened for this read and closed in Finally.
        Dim cn As Object = AmbienteTeste.Conexao()
        Try
            ' Only ids above 200000 are read, which are the ones the test inserted, in id order,
            ' so the joined string has a fixed order.
            Dim dt As DataTable = Oper_Dados.GetDataTable(cn, "SELECT Nome FROM Clientes WHERE Id_Cliente > 200000 ORDER BY Id_Cliente")
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) r("Nome").ToString).ToList
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>Focuses a field and changes it, as the user does (the bindings take it when it validates).</summary>
    Private Shared Sub Edita(ByVal f As Form, ByVal campo As Control, ByVal acao As Action)
        ' The field is made active before the change, so that it validates when focus later moves
        ' on.
        f.ActiveControl = campo
        acao()
    End Sub

    ''' <summary>Answers a text prompt (the VB InputBox or InputBoxOwner): types the text (after the proposed one with acrescenta) and accepts, once the window has opened.</summary>
    Private Shared Sub Responde(ByVal f As Form, ByVal texto As String, Optional ByVal acrescenta As Boolean = False)
        ' The answer is typed only after the window has opened, inside Depois.
        Depois(f, Sub()
                      Dim caixa As TextBox = Todos(f).OfType(Of TextBox).First
                      ' With acrescenta the proposed text is kept, so "[Id_Comanda] = " plus "7"
                      ' becomes "[Id_Comanda] = 7"; otherwise the box is emptied first.
                      caixa.Text = If(acrescenta, caixa.Text, "") & texto
                      Dim ok As Button = Todos(f).OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = Windows.Forms.DialogResult.OK)
                      ' When no button has DialogResult OK, setting the form's DialogResult to OK
                      ' ends the prompt in the same way.
                      If ok IsNot Nothing Then ok.PerformClick() Else f.DialogResult = Windows.Forms.DialogResult.OK
                  End Sub)
    End Sub

    ''' <summary>The answer to a login dialog, typed once the dialog has finished opening.</summary>
    Private Shared Function Entrada(ByVal usuario As String, ByVal senha As String) As Action(Of Form)
        ' The returned responder waits for the dialog to finish opening before
        ' AmbienteTeste.Preenche fills user and password.
        Return Sub(f) Depois(f, Sub() AmbienteTeste.Preenche(f, usuario, senha))
    End Function

    ''' <summary>A value read back, numbers as Decimal.</summary>
    Private Shared Function Valor(ByVal comando As String) As Object
        ' Banco.Valor runs the query and returns a single value.
        Dim v As Object = Banco.Valor(comando)
        ' Double, Long, Integer and Single become Decimal so the asserts can compare with literals
        ' such as 0D and 42D; any other type, Decimal included, is returned as is.
        Return If(TypeOf v Is Double OrElse TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Single, CDec(v), v)
    End Function

#End Region

End Class
