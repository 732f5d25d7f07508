Imports System.Reflection

''' <summary>
''' J31–J43: cash withdrawal and supply, customers and their running accounts, stock entries and
''' the data the stock reports read. Each test drives the screen's own code on a fresh database.
''' </summary>
Public Class CaixaTests

#Region "Caixa (J31, J32)"

    <Fact>
    Public Sub Retirada_baixa_o_caixa_desloca_o_historico_e_aparece_no_acumulado()
        ' A fresh database for each test. The cash total is then set to 150 in both Valor01 and
        ' Soma of row 1, so the figures asserted below follow only from this withdrawal.
        AmbienteTeste.Novo()
        Sql("UPDATE SaldoCaixa SET Valor01 = 150, Soma = 150 WHERE Id = 1")

        ' OpcaoRetirada = True opens the screen as a withdrawal. The supply test sets it to False,
        ' and the same form then adds to the cash instead.
        Dim f As New frmRetiradaCaixa
        f.OpcaoRetirada = True
        Tela.Responde(Sub() f.Show())
        Assert.Equal("Dinheiro", f.Item_000.Text)
        ' The screen proposes the whole cash balance (150) as the amount to withdraw. The test
        ' overwrites it with 40 on the next line.
        Assert.Equal("150,00", f.Retirada_000.Text)
        f.Retirada_000.Text = "40"
        ' Confirm, skip the print (the printer is not part of this job), then the closing notice.
        Tela.Responde(Sub() f.Aceitar_Button.PerformClick(),
                      Tela.Botao(Windows.Forms.DialogResult.Yes),
                      Tela.Botao(Windows.Forms.DialogResult.Cancel))
        f.Close()

        ' Worked example: 150 − 40 = 110, both in the per-item column Valor01 and in the total
        ' Soma.
        Assert.Equal(110D, Valor("SELECT Valor01 FROM SaldoCaixa WHERE Id = 1"))
        Assert.Equal(110D, Valor("SELECT Soma FROM SaldoCaixa WHERE Id = 1"))
        ' Row 41 is expected to hold this movement alone, signed negative for a withdrawal. Row 2
        ' is expected to hold the balance from before it (150), shifted into the history.
        Assert.Equal(-40D, Valor("SELECT Valor01 FROM SaldoCaixa WHERE Id = 41"))
        Assert.Equal(150D, Valor("SELECT Valor01 FROM SaldoCaixa WHERE Id = 2"))
        ' Only a withdrawal stamps UltimaRetirada. The supply test asserts it stays Null.
        Assert.NotNull(Valor("SELECT UltimaRetirada FROM SaldoCaixa WHERE Id = 1"))

        ' The cumulative report must show the new cash figure. Its lines are right-trimmed by
        ' LinhasAcumulado, so the amount ends the line.
        Assert.Contains(LinhasAcumulado(), Function(l) l.Contains("Dinheiro") AndAlso l.EndsWith("110,00"))
    End Sub

    <Fact>
    Public Sub Suprimento_soma_ao_caixa_sem_iniciar_novo_periodo()
        AmbienteTeste.Novo()
        ' Cash starts at 20, so a supply of 100 must give 120, not replace the balance.
        Sql("UPDATE SaldoCaixa SET Valor01 = 20, Soma = 20 WHERE Id = 1")

        Dim f As New frmRetiradaCaixa
        f.OpcaoRetirada = False
        Tela.Responde(Sub() f.Show())
        Assert.Equal("Dinheiro", f.Item_000.Text)
        f.Retirada_000.Text = "100"
        Tela.Responde(Sub() f.Aceitar_Button.PerformClick(),
                      Tela.Botao(Windows.Forms.DialogResult.Yes),
                      Tela.Botao(Windows.Forms.DialogResult.Cancel))
        f.Close()

        ' Worked example: 20 + 100 = 120. Row 41 holds +100, positive because this is a supply,
        ' not a withdrawal.
        Assert.Equal(120D, Valor("SELECT Valor01 FROM SaldoCaixa WHERE Id = 1"))
        Assert.Equal(100D, Valor("SELECT Valor01 FROM SaldoCaixa WHERE Id = 41"))
        ' A supply must not start a new period, so UltimaRetirada stays Null.
        Assert.Null(Valor("SELECT UltimaRetirada FROM SaldoCaixa WHERE Id = 1"))

        Assert.Contains(LinhasAcumulado(), Function(l) l.Contains("Dinheiro") AndAlso l.EndsWith("120,00"))
    End Sub

    <Fact>
    Public Sub Movimento_da_retirada_guarda_so_os_itens_dela()
        AmbienteTeste.Novo()
        ' Cash 150 in Valor01 and card 30 in Valor02, with Soma 180 as their sum.
        Sql("UPDATE SaldoCaixa SET Valor01 = 150, Valor02 = 30, Soma = 180 WHERE Id = 1")
        ' The first withdrawal takes 40 in cash and the whole card amount; the second only cash.
        For Each dinheiro As String In {"40", "110"}
            ' A new form for each pass, because each one is shown, confirmed and closed like a
            ' separate withdrawal.
            Dim f As New frmRetiradaCaixa
            f.OpcaoRetirada = True
            Tela.Responde(Sub() f.Show())
            ' Only the cash field is set. The card amount the screen proposes (the whole 30) is
            ' taken on the first pass, and 0 is left for the second.
            f.Retirada_000.Text = dinheiro
            Tela.Responde(Sub() f.Aceitar_Button.PerformClick(),
                          Tela.Botao(Windows.Forms.DialogResult.Yes),
                          Tela.Botao(Windows.Forms.DialogResult.Cancel))
            f.Close()
        Next

        ' Row 41 holds only the second withdrawal: cash −110 (the 110 left after 150 − 40) and
        ' card 0. The second movement must not carry the first one's card amount.
        Assert.Equal(-110D, Valor("SELECT Valor01 FROM SaldoCaixa WHERE Id = 41"))
        Assert.Equal(0D, Valor("SELECT Valor02 FROM SaldoCaixa WHERE Id = 41"))
        ' The first withdrawal's card amount (−30) is expected to have moved down into row 42 of
        ' the history.
        Assert.Equal(-30D, Valor("SELECT Valor02 FROM SaldoCaixa WHERE Id = 42"))
    End Sub

    ''' <summary>Relatórios ▸ Acumulado no caixa with "No monitor" on: the lines it lists on screen.</summary>
    Private Shared Function LinhasAcumulado() As List(Of String)
        ' True selects the on-screen monitor rather than the printer. The lines are then read from
        ' that window's ListBox.
        Tela.Responde(Sub() Call New Relatorios().RelatorioAcumuladoCaixa(True))
        ' The monitor is reached through the default form instance the report itself shows, not
        ' through a new form.
        Dim monitor = Global.Comanda.My.MyProject.Forms.frmMonitor
        ' Items are converted with ToString and right-trimmed, so callers can match the amount
        ' with EndsWith.
        Dim linhas = monitor.ListBox1.Items.Cast(Of Object).Select(Function(o) o.ToString.TrimEnd).ToList
        ' The monitor is closed so a later call in the same test reads a fresh list.
        monitor.Close()
        Return linhas
    End Function

#End Region

#Region "Conta corrente (J34–J39)"

    <Fact>
    Public Sub Cliente_com_CPF_invalido_recebe_a_mensagem_do_programa()
        AmbienteTeste.Novo()
        ' The customer form is bound to the Clientes table. Its save path runs the validation
        ' whose message is asserted below.
        Dim f As New frmCadastroClientes
        Tela.Responde(Sub() f.Show())

        ' Each field is entered as the user does, focus first: leaving a bound field is what
        ' writes it to the record.
        f.BindingNavigatorAddNewItem.PerformClick()
        ' Focus goes to each field before its text is set. Leaving a bound field is what writes it
        ' to the record.
        f.Codigo.Focus()
        f.Codigo.Text = "101"
        f.Nome.Focus()
        f.Nome.Text = "Maria Teste"
        f.CNPJ_CPF.Focus()
        ' Typed through KeyPress so the field's own handler inserts the mask characters. The
        ' assertion on the next line checks the formatted text.
        Digita(f.CNPJ_CPF, "12345678900")
        Assert.Equal("123.456.789-00", f.CNPJ_CPF.Text)
        ' Saving with a number whose check digits fail must show the resource message and write no
        ' row. COUNT(*) stays 0.
        Tela.Responde(Sub() f.BindingNavigatorSaveItem.PerformClick())
        Assert.Contains(Global.Comanda.My.Resources.F08_CPF_INVALIDO, Tela.Mensagens)
        Assert.Equal(0D, Valor("SELECT COUNT(*) FROM Clientes"))

        f.CNPJ_CPF.Focus()
        ' The masked text is erased with backspaces, one KeyPress at a time, so the handler also
        ' removes its separators.
        Do While f.CNPJ_CPF.TextLength > 0
            Digita(f.CNPJ_CPF, ChrW(8))
        Loop
        ' A number whose check digits pass. It must save with no message at all.
        Digita(f.CNPJ_CPF, "52998224725")
        ' Mensagens is cleared first so Assert.Empty checks only this save.
        Tela.Mensagens.Clear()
        Tela.Responde(Sub() f.BindingNavigatorSaveItem.PerformClick())
        Assert.Empty(Tela.Mensagens)
        ' Closing is answered No. The record was already saved, and the database checks below show
        ' it.
        Tela.Responde(Sub() f.Close(), Tela.Botao(Windows.Forms.DialogResult.No))

        Assert.Equal("Maria Teste", Valor("SELECT Nome FROM Clientes WHERE Codigo = '101'"))
        Assert.Equal("529.982.247-25", Valor("SELECT CNPJ_CPF FROM Clientes WHERE Codigo = '101'"))
        ' Checks that the generated Id_Cliente falls above the asserted bound, not its exact
        ' value.
        Assert.True(CInt(Valor("SELECT Id_Cliente FROM Clientes WHERE Codigo = '101'")) > 200000)
    End Sub

    <Fact>
    Public Sub Dois_debitos_e_um_pagamento_dao_o_saldo_na_manutencao()
        AmbienteTeste.Novo()
        NovoCliente("101", "Maria Teste")

        ' The account screen is opened for code 101 through the same field-leave lookup the user
        ' triggers.
        Dim f As frmContaCorrente = AbreContaCorrente("101")
        ' Two debits and one credit. The running balance goes 50, then 50 + 30 = 80, then 80 − 60
        ' = 20.
        Lanca(f, "01/12/2026 10:00:00", "Consumo", "50", False)
        Lanca(f, "02/12/2026 10:00:00", "Consumo", "30", False)
        Lanca(f, "03/12/2026 10:00:00", "Pagamento", "60", True)

        Assert.Equal(3, f.ListView1.Items.Count)
        ' Column 3 holds the amount and column 4 the balance. A positive balance is shown with a D
        ' (debit) suffix.
        Assert.Equal("60,00", f.ListView1.Items(2).SubItems(3).Text)
        Assert.Equal("20,00 D", f.ListView1.Items(2).SubItems(4).Text.Trim)
        f.Close()
        ' Saldos reads the stored running balances in Data, Id order. They must match what the
        ' screen listed.
        Assert.Equal({50D, 80D, 20D}, Saldos("101"))
    End Sub

    <Fact>
    Public Sub Exclusao_de_lancamento_refaz_os_saldos_da_conta()
        AmbienteTeste.Novo()
        NovoCliente("101", "Maria Teste")
        Dim f As frmContaCorrente = AbreContaCorrente("101")
        ' The running balance goes 80, then 120, then 120 − 50 = 70.
        Lanca(f, "01/12/2026 10:00:00", "Consumo", "80", False)
        Lanca(f, "02/12/2026 10:00:00", "Consumo", "40", False)
        Lanca(f, "03/12/2026 10:00:00", "Pagamento", "50", True)

        ' Selecting an item and raising OnClick loads that entry into the edit fields. Excluir
        ' then acts on it.
        f.ListView1.Items(0).Selected = True
        Dispara(f.ListView1, "OnClick", EventArgs.Empty)
        Tela.Responde(Sub() f.Excluir_Button.PerformClick(), Tela.Botao(Windows.Forms.DialogResult.Yes))

        ' After deleting the 80 debit, the balances are refigured: 40, then 40 − 50 = −10, shown
        ' as "10,00 C" on what is now item 1.
        Assert.Equal("10,00 C", f.ListView1.Items(1).SubItems(4).Text.Trim)

        ' An entry saved with its history cleared gets the screen's message and stays as it was.
        f.ListView1.Items(0).Selected = True
        Dispara(f.ListView1, "OnClick", EventArgs.Empty)
        ' The first entry is reloaded and its history cleared. Saving must fail with exactly one
        ' message.
        f.Historico_TextBox.Text = String.Empty
        Tela.Mensagens.Clear()
        Tela.Responde(Sub() f.Salvar_Button.PerformClick())
        Assert.Equal({Global.Comanda.My.Resources.F22_MSG_HISTOR_BRANCO}, Tela.Mensagens)
        f.Close()
        ' The rejected save changed nothing: the balances are still 40 and −10.
        Assert.Equal({40D, -10D}, Saldos("101"))
        ' No entry with an empty history was written.
        Assert.Equal(0D, Valor("SELECT COUNT(*) FROM ContaCorrente WHERE Historico = ''"))
    End Sub

    <Fact>
    Public Sub Pagamento_recebido_no_caixa_entra_no_caixa_e_na_conta()
        ' With "receive C/C credits in the cash" on, a payment opens the closing dialog as the
        ' running-account origin (gaps.md S7): the amount received goes to the cash, the entry to
        ' the account.
        AmbienteTeste.Novo()
        ' The receipt summary before closing is another screen's option; it is left off here.
        Sql("UPDATE Parametros SET RecCredCcEmCaixa = True, ApresResumoReceb = False WHERE Id = 1")
        ' The payment below goes through the closing dialog. The debit entered first gives that
        ' dialog an open balance of 50.
        NovoCliente("101", "Maria Teste")
        Dim f As frmContaCorrente = AbreContaCorrente("101")
        Lanca(f, "01/12/2026 10:00:00", "Consumo", "50", False)

        f.Data_MaskedTextBox.Text = "02/12/2026 10:00:00"
        f.Historico_TextBox.Text = "Pagamento"
        f.Valor_TextBox.Text = "30"
        f.DebitoCredito_CheckBox.Checked = True
        ' The second delegate is handed the dialog window as enc. It fills the fields the test
        ' needs before the click.
        Tela.Responde(Sub() f.Incluir_Button.PerformClick(),
                      Sub(enc)
                          ' Received in money instead of the running-account item the dialog proposes.
                          Tela.Controle(Of TextBox)(enc, "Outros").Text = String.Empty
                          ' The whole 30 is entered as money. The 'Outros' field is emptied on the
                          ' line before so the amount is not counted twice.
                          Tela.Controle(Of TextBox)(enc, "Valor_000").Text = "30"
                          ' Clicked from the dialog's own loop, so the windows it opens next get answered.
                          Dim encerrar As Button = Tela.Controle(Of Button)(enc, "Encerrar_Button")
                          enc.BeginInvoke(New Action(Sub() encerrar.PerformClick()))
                      End Sub)
        f.Close()

        ' Exactly one message is expected: the account-closed notice, trimmed the same way the
        ' program shows it.
        Assert.Equal({Global.Comanda.My.Resources.F25_MSG_CONTA_ENCERRADA.Trim}, Tela.Mensagens)

        ' The cash starts at 0 on a fresh database, so Valor01 = 30 is exactly the payment
        ' received.
        Assert.Equal(30D, Valor("SELECT Valor01 FROM SaldoCaixa WHERE Id = 1"))
        ' The account still gets the credit entry: 50, then 50 − 30 = 20.
        Assert.Equal({50D, 20D}, Saldos("101"))
    End Sub

    <Fact>
    Public Sub Valor_do_saldo_credor_sugere_o_debito_e_nao_mais_credito()
        ' A customer holding a credit of 70 (balance shown "70,00 C"): clicking the Valor label
        ' offers the balance only for a debit, which brings the account back to zero.
        AmbienteTeste.Novo()
        NovoCliente("101", "Maria Teste")
        Dim f As frmContaCorrente = AbreContaCorrente("101")
        ' The running balance goes −100, then −100 + 30 = −70, shown as "70,00 C".
        Lanca(f, "01/12/2026 10:00:00", "Pagamento adiantado", "100", True)
        Lanca(f, "02/12/2026 10:00:00", "Consumo", "30", False)
        Assert.Equal("70,00 C", f.ListView1.Items(1).SubItems(4).Text.Trim)

        f.Data_MaskedTextBox.Text = "03/12/2026 10:00:00"
        f.Historico_TextBox.Text = "Consumo"
        ' Checked means credit. Clicking the Valor label on a credit with a credit balance must
        ' leave the amount empty.
        f.DebitoCredito_CheckBox.Checked = True
        Dispara(f.Label_Valor, "OnClick", EventArgs.Empty)
        Assert.Equal(String.Empty, f.Valor_TextBox.Text)
        f.DebitoCredito_CheckBox.Checked = False
        Dispara(f.Label_Valor, "OnClick", EventArgs.Empty)
        ' After switching to debit, the label offers the balance. Its sign is not asserted, only
        ' its size of 70.
        Assert.Equal(70D, Math.Abs(Converte.CToDec(f.Valor_TextBox.Text)))
        Tela.Responde(Sub() f.Incluir_Button.PerformClick())
        f.Close()
        ' The debit of 70 brings the last running balance to −70 + 70 = 0.
        Assert.Equal(0D, Saldos("101").Last)
    End Sub

    <Fact>
    Public Sub Selecao_do_extrato_recusa_cliente_desconhecido_e_periodo_invertido()
        AmbienteTeste.Novo()
        Dim id As Integer = NovoCliente("101", "Maria Teste")
        Dim f As New frmSelecExtrato
        ' The period is set through the form's properties before it is shown: from ten days ago to
        ' tomorrow.
        f.Data_Inicial = Today.AddDays(-10)
        f.Data_Final = Today.AddDays(1)
        Tela.Responde(Sub() f.Show())

        f.Codigo_TextBox.Text = "999"
        ' OnLostFocus runs the customer lookup. For an unknown code, NomeCliente is set to the
        ' not-found message.
        Dispara(f.Codigo_TextBox, "OnLostFocus", EventArgs.Empty)
        Assert.Equal(Global.Comanda.My.Resources.ALL_MSG_CLIENTE_NAO_EXISTE, f.NomeCliente)
        ' Accept with no valid customer shows a message instead of closing.
        Tela.Responde(Sub() f.Aceitar_Button.PerformClick())
        Assert.Equal({Global.Comanda.My.Resources.F42_MSG_SELECIONE_CLIENTE}, Tela.Mensagens)

        f.Codigo_TextBox.Text = "101"
        Dispara(f.Codigo_TextBox, "OnLostFocus", EventArgs.Empty)
        ' The end date (twenty days ago) is now before the start date (ten days ago), so Accept
        ' must refuse. The form stays visible.
        f.Data_Final = Today.AddDays(-20)
        Tela.Mensagens.Clear()
        Tela.Responde(Sub() f.Aceitar_Button.PerformClick())
        Assert.Equal({Global.Comanda.My.Resources.F32_MSG_DATA_FINAL_INVALIDA}, Tela.Mensagens)
        Assert.True(f.Visible)

        f.Data_Final = Today.AddDays(1)
        ' With a valid customer and period, Accept closes with OK. It exposes the id, code and
        ' name the caller reads.
        f.Aceitar_Button.PerformClick()
        Assert.Equal(Windows.Forms.DialogResult.OK, f.DialogResult)
        Assert.Equal(id, f.Id_Cliente)
        Assert.Equal("101", f.CodigoCliente)
        Assert.Equal("Maria Teste", f.NomeCliente)
    End Sub

    <Fact>
    Public Sub Saldo_do_relatorio_e_refeito_a_partir_dos_lancamentos()
        ' Relatório saldo C/C first moves each customer's balance into Clientes.Saldo, the column
        ' the report lists.
        AmbienteTeste.Novo()
        Dim maria As Integer = NovoCliente("101", "Maria Teste")
        NovoCliente("102", "Sem movimento")
        ' Saldo 999 on a customer with no entries. The transfer must overwrite it with 0, not
        ' leave it.
        Sql("UPDATE Clientes SET Saldo = 999 WHERE Codigo = '102'")
        NovoLancamento(maria, Today.AddDays(-3), "Consumo", 50)
        ' Credits are stored as negative amounts, so the balance is 50 − 30 = 20.
        NovoLancamento(maria, Today.AddDays(-2), "Pagamento", -30)

        ' Tela.Responde is given no answers here. Assert.Empty checks that the transfer raised no
        ' message.
        Tela.Responde(Sub() Oper_Registros.TransfereSaldoCCorrente())

        Assert.Empty(Tela.Mensagens)
        Assert.Equal(20D, Valor("SELECT Saldo FROM Clientes WHERE Codigo = '101'"))
        Assert.Equal(0D, Valor("SELECT Saldo FROM Clientes WHERE Codigo = '102'"))
    End Sub

    <Fact>
    Public Sub Atualiza_saldos_refaz_o_saldo_corrido_de_cada_cliente()
        AmbienteTeste.Novo()
        Dim maria As Integer = NovoCliente("101", "Maria Teste")
        Dim joao As Integer = NovoCliente("102", "João Teste")
        ' Entries are inserted with Saldo 0 and interleaved between two customers. The rebuild
        ' must keep each customer's running total apart.
        NovoLancamento(maria, Today.AddDays(-3), "Consumo", 50)
        NovoLancamento(joao, Today.AddDays(-3), "Consumo", 15)
        NovoLancamento(maria, Today.AddDays(-2), "Consumo", 30)
        NovoLancamento(maria, Today.AddDays(-1), "Pagamento", -60)

        ' Conta corrente ▸ Extrato ▸ Atualiza saldo: the balances left at 0 are rebuilt.
        Tela.Responde(Sub() Oper_Registros.AtualizaSaldosTodoCC(Nothing, True))

        ' The rebuild reports once, by a single message, whatever the number of customers.
        Assert.Single(Tela.Mensagens)
        ' First customer, in date order: 50, then 80, then 80 − 60 = 20. Second customer: 15.
        Assert.Equal({50D, 80D, 20D}, Saldos("101"))
        Assert.Equal({15D}, Saldos("102"))
    End Sub

    <Fact>
    Public Sub Limpeza_ate_a_data_mantem_os_ultimos_lancamentos_e_o_saldo()
        AmbienteTeste.Novo()
        Dim id As Integer = NovoCliente("101", "Maria Teste")
        ' Three old entries sum to 50 + 30 − 20 = 60. Ten recent debits of 10 add 100, for a total
        ' of 160.
        NovoLancamento(id, Today.AddDays(-100), "Consumo", 50)
        NovoLancamento(id, Today.AddDays(-99), "Consumo", 30)
        NovoLancamento(id, Today.AddDays(-98), "Pagamento", -20)
        For d As Integer = 10 To 1 Step -1
            NovoLancamento(id, Today.AddDays(-d), "Consumo", 10)
        Next

        Dim f As New frmLimpaLancCCorrente
        Tela.Responde(Sub() f.Show())
        ' With AteUltimoSaldo off, the limit is taken from the date picker (50 days ago) and the
        ' number of entries to keep (10).
        f.AteUltimoSaldo_CheckBox.Checked = False
        ' The date picker is reached by name through Tela.Controle.
        Tela.Controle(Of DateTimePicker)(f, "DataLimite_DateTimePicker").Value = Today.AddDays(-50)
        f.QuantLancamentos_TextBox.Text = "10"
        Tela.Responde(Sub() f.Aceitar_Button.PerformClick())
        f.Close()

        Assert.Equal({Global.Comanda.My.Resources.F29_MSG_PROCESSADA_LIMPEZA}, Tela.Mensagens)
        Dim lista As Decimal() = Saldos("101")
        ' The three entries older than the limit collapse into one carried-forward row. That
        ' leaves 1 + 10 = 11 rows.
        Assert.Equal(11, lista.Length)
        ' The last running balance is unchanged by the cleanup: 60 + 10 × 10 = 160.
        Assert.Equal(160D, lista.Last)
        ' The kept row carries the balance of the removed ones.
        Assert.Equal(60D, Valor("SELECT Valor FROM ContaCorrente WHERE Historico = '" & Global.Comanda.My.Resources.F29_TIT_SALDO_ANTERIOR & "'"))
        ' The amounts still sum to 160, so the carried-forward row replaces exactly what was
        ' deleted.
        Assert.Equal(160D, Valor("SELECT SUM(Valor) FROM ContaCorrente"))
    End Sub

#End Region

#Region "Estoque (J40–J43)"

    <Fact>
    Public Sub Entrada_no_estoque_aumenta_o_estoque_e_o_custo_do_produto()
        AmbienteTeste.Novo()
        ' Stock 10 at cost 2,50. The entry below adds 24 at 3,10.
        NovoProduto(501, "Cerveja lata", True, 10, 2.5D, 0, 0)

        Dim f As frmLancEntradaEstoque = AbreLancamentos("501")
        ' Quantities are shown with three decimals, as read from the form's label.
        Assert.Equal("10,000", f.SaldoAtual_Label.Text)
        ' The date is written in the dd/MM/yyyy HH:mm:ss layout the masked field expects.
        f.Data_MaskedTextBox.Text = Now.ToString("dd/MM/yyyy HH:mm:ss")
        f.Quantidade_TextBox.Text = "24"
        f.PrecoCusto_TextBox.Text = "3,10"
        Tela.Responde(Sub() f.Incluir_Button.PerformClick())

        Assert.Empty(Tela.Mensagens)
        ' Worked example: 10 + 24 = 34. PrecoCusto takes the entry's cost of 3,10.
        Assert.Equal(34.0, CDbl(Valor("SELECT Estoque FROM Produtos WHERE Id_Produto = 501")))
        Assert.Equal(3.1D, Valor("SELECT PrecoCusto FROM Produtos WHERE Id_Produto = 501"))
        ' The form's balance label is refreshed after Incluir without reopening the product.
        Assert.Equal("34,000", f.SaldoAtual_Label.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Entrada_sem_produto_cadastrado_nao_e_gravada()
        AmbienteTeste.Novo()
        NovoProduto(501, "Cerveja lata", True, 10, 2.5D, 0, 0)

        Dim f As New frmLancEntradaEstoque
        Tela.Responde(Sub() f.Show())
        ' Enter on an unknown code runs the same lookup as AbreLancamentos, but with no product
        ' found.
        f.Codigo_TextBox.Text = "999"
        Dispara(f.Codigo_TextBox, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        f.Data_MaskedTextBox.Text = Now.ToString("dd/MM/yyyy HH:mm:ss")
        f.Quantidade_TextBox.Text = "24"
        f.PrecoCusto_TextBox.Text = "3,10"
        Tela.Responde(Sub() f.Incluir_Button.PerformClick())
        f.Close()

        ' Incluir must write nothing to Lancamentos and show only the not-registered message.
        Assert.Equal(0D, Valor("SELECT COUNT(*) FROM Lancamentos"))
        Assert.Equal({Global.Comanda.My.Resources.F28_MSG_PROD_NAO_CADASTRADO}, Tela.Mensagens)
    End Sub

    <Fact>
    Public Sub Manutencao_dos_saldos_mostra_e_grava_o_estoque()
        AmbienteTeste.Novo()
        NovoProduto(501, "Cerveja lata", True, 34, 3.1D, 0, 0)
        ' Product 502 has stock control off. It must not appear in the grid.
        NovoProduto(502, "Porção de fritas", False, 0, 0, 0, 0)

        ' As Estoque ▸ Manutenção dos saldos opens it.
        Dim f As New frmTabelaGrade
        ' The grid screen is configured through its public fields: the SQL, the table to save to,
        ' the key, and the read-only columns.
        f.Tag = "estoque"
        f.Tabela = "Produtos"
        f.StrSql = "SELECT p.Id_Produto, p.Nome, u.Unidade, p.Estoque, p.PrecoCusto, p.EstoqueMinimo, p.EstoqueMaximo " &
                   "FROM Produtos AS p INNER JOIN Unidade_Medidas AS u ON u.Id_Un = p.Id_Un WHERE p.ControlarEstoque ORDER BY p.Nome;"
        f.oChavePrimaria = {"Id_Produto"}
        f.oColunasReadOnly = {"Id_Produto"}
        Tela.Responde(Sub() f.Show())

        ' The rows are read from the BindingSource's DataTable, the same object the save writes
        ' back from.
        Dim tabela As DataTable = CType(f.BindingSource1.DataSource, DataTable)
        ' Only 501 is listed, because the WHERE clause keeps products with ControlarEstoque on.
        Dim linha As DataRow = Assert.Single(tabela.Rows.Cast(Of DataRow))
        Assert.Equal(501, CInt(linha("Id_Produto")))
        Assert.Equal(34.0, CDbl(linha("Estoque")))
        Assert.Equal(3.1D, CDec(linha("PrecoCusto")))

        ' Editing the DataRow directly stands in for typing in the grid. The save must then carry
        ' it to Produtos.
        linha("Estoque") = 40
        Tela.Responde(Sub() f.BindingNavigatorSaveItem.PerformClick())
        Tela.Responde(Sub() f.Close())
        Assert.Equal(40.0, CDbl(Valor("SELECT Estoque FROM Produtos WHERE Id_Produto = 501")))
    End Sub

    <Fact>
    Public Sub Exclusao_da_entrada_devolve_o_estoque_e_o_custo_anterior()
        ' The inventory values the stock at PrecoCusto: deleting the last entry takes its quantity
        ' out and brings back the cost of the entry before it.
        AmbienteTeste.Novo()
        ' Stock 40 is what the two entries below would have produced (34 before the second, plus
        ' 6). NovoEntrada does not touch Produtos.
        NovoProduto(501, "Cerveja lata", True, 40, 3.5D, 0, 0)
        NovoEntrada(501, Today.AddDays(-2), 24, 3.1D)
        NovoEntrada(501, Today.AddDays(-1), 6, 3.5D)

        Dim f As frmLancEntradaEstoque = AbreLancamentos("501")
        ' Item 1 is the later entry, listed with quantity 6,000.
        Assert.Equal("6,000", f.ListView1.Items(1).SubItems(3).Text)
        f.ListView1.Items(1).Selected = True
        Dispara(f.ListView1, "OnClick", EventArgs.Empty)
        Tela.Responde(Sub() f.Excluir_Button.PerformClick(), Tela.Botao(Windows.Forms.DialogResult.Yes))
        f.Close()

        ' Deleting it gives 40 − 6 = 34. The cost returns to the earlier entry's 3,10.
        Assert.Equal(34.0, CDbl(Valor("SELECT Estoque FROM Produtos WHERE Id_Produto = 501")))
        Assert.Equal(3.1D, Valor("SELECT PrecoCusto FROM Produtos WHERE Id_Produto = 501"))
        ' One entry row remains.
        Assert.Equal(1D, Valor("SELECT COUNT(*) FROM Lancamentos"))
    End Sub

    <Fact>
    Public Sub Saida_abaixo_do_minimo_poe_o_produto_na_quantidade_a_comprar()
        ' Novo returns the test's working folder. The report layouts are copied there below.
        Dim pasta As String = AmbienteTeste.Novo()
        ' Minimum 20 and maximum 50. A stock of 25 is still above the minimum before the output.
        NovoProduto(501, "Cerveja lata", True, 25, 3.1D, 20, 50)

        Dim f As frmLancEntradaEstoque = AbreLancamentos("501")
        ' Unchecked means output (saida). No cost is typed and PrecoCusto stays at 3,10.
        f.EntradaSaida_CheckBox.Checked = False
        f.Data_MaskedTextBox.Text = Now.ToString("dd/MM/yyyy HH:mm:ss")
        f.Quantidade_TextBox.Text = "10"
        Tela.Responde(Sub() f.Incluir_Button.PerformClick())
        f.Close()
        ' Worked example: 25 − 10 = 15, which is under the minimum of 20.
        Assert.Equal(15.0, CDbl(Valor("SELECT Estoque FROM Produtos WHERE Id_Produto = 501")))
        Assert.Equal(3.1D, Valor("SELECT PrecoCusto FROM Produtos WHERE Id_Produto = 501"))
        ' An output is stored as Tipo 2 with a negative quantity.
        Assert.Equal(-10.0, CDbl(Valor("SELECT Quantidade FROM Lancamentos WHERE Tipo = 2")))

        ' Estoque ▸ Quantidade a comprar (the layouts ship beside Comanda.exe; under the test host
        ' they are looked up in the working folder).
        For Each layout As String In IO.Directory.GetFiles(IO.Path.GetDirectoryName(GetType(MDIParent1).Assembly.Location), "*.rdlc")
            ' Copies each .rdlc found beside the program's assembly into the working folder, where
            ' the report looks for it under the test host.
            IO.File.Copy(layout, IO.Path.Combine(pasta, IO.Path.GetFileName(layout)))
        Next
        ' The product now below its minimum must be the single row of the report's data.
        Tela.Responde(Sub() Call New RelatoriosA4().RelatorioQuantidadeAComprar())
        Dim linha As DataRow = Assert.Single(DadosDoRelatorio().Rows.Cast(Of DataRow))
        Assert.Equal("Cerveja lata", linha("Nome").ToString)
        Assert.Equal(15.0, CDbl(linha("Estoque")))
    End Sub

    <Fact>
    Public Sub Limpeza_de_registros_antigos_guarda_no_saldo_anterior_o_que_apaga()
        ' Run when an account is closed (J27): the old sales and entries it deletes must reach
        ' SaldoAnterior, and none newer than the orders' limit goes.
        AmbienteTeste.Novo()
        NovoProduto(501, "Cerveja lata", True, 10, 3.1D, 0, 0)
        ' SaldoAnterior starts at 10. The deleted sale's quantity is taken out of it.
        Sql("UPDATE Produtos SET SaldoAnterior = 10 WHERE Id_Produto = 501")
        ' Sales are kept 180 days and entries 60 days. The entry 100 days old is still kept, as
        ' the count below shows.
        Sql("UPDATE Parametros SET QuantDiasManterCmd = 180, QuantDiasManterLancEntrada = 60 WHERE Id = 1")
        ' One sale 300 days old (quantity 3) and one from today. Only the old one falls past the
        ' 180-day limit.
        Sql("INSERT INTO ComandaFechada (Id_Comanda, Data, Id_Conta, Id_Produto, Quantidade, Preco, Controle) VALUES " &
            "(1, " & Oper_Diversas.DataSql(Today.AddDays(-300)) & ", 1, 501, 3, 9.9, '.'), " &
            "(2, " & Oper_Diversas.DataSql(Today) & ", 1, 501, 1, 9.9, '.')")
        NovoEntrada(501, Today.AddDays(-100), 24, 3.1D)

        ' The cleanup is given an open connection. The test closes it in Finally, even when an
        ' assertion or the call throws.
        Dim cn As Object = AmbienteTeste.Conexao()
        Try
            Tela.Responde(Sub() Oper_Registros.ExcluiRegistrosAntigos(cn, 0))
        Finally
            cn.Close()
        End Try

        Assert.Empty(Tela.Mensagens)
        Assert.Equal(1D, Valor("SELECT COUNT(*) FROM ComandaFechada"))
        ' Worked example: 10 − 3 = 7, the quantity of the deleted old sale.
        Assert.Equal(7D, Valor("SELECT SaldoAnterior FROM Produtos WHERE Id_Produto = 501"))
        Assert.Equal(1D, Valor("SELECT COUNT(*) FROM Lancamentos"))
    End Sub

#End Region

#Region "Apoio"

    ''' <summary>A value read back, numbers as Decimal.</summary>
    Private Shared Function Valor(ByVal comando As String) As Object
        ' Reads the first value of the query's result through Banco.Valor.
        Dim v As Object = Banco.Valor(comando)
        ' Double, Long, Integer and Single are turned into Decimal, so asserts can compare with D
        ' literals. Any other value, such as Nothing or a String, is returned as is.
        Return If(TypeOf v Is Double OrElse TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Single, CDec(v), v)
    End Function

    ''' <summary>Running balances of a customer's entries, in the screen's order.</summary>
    Private Shared Function Saldos(ByVal codigo As String) As Decimal()
        Dim cn As Object = AmbienteTeste.Conexao()
        Try
            Dim cmd As Object = cn.CreateCommand()
            ' Ordered by Data, then Id, so entries with the same date come back in the order they
            ' were inserted, as the screen lists them.
            cmd.CommandText = "SELECT cc.Saldo FROM ContaCorrente AS cc INNER JOIN Clientes AS c ON c.Id_Cliente = cc.Id_Cliente " &
                              "WHERE c.Codigo = '" & codigo & "' ORDER BY cc.Data, cc.Id"
            Dim lista As New List(Of Decimal)
            ' Late-bound reader on an Object connection. Each row's Saldo is converted with CDec.
            Dim dr As Object = cmd.ExecuteReader()
            Do While dr.Read()
                lista.Add(CDec(dr(0)))
            Loop
            ' The reader is closed before the connection, which Finally closes either way.
            dr.Close()
            Return lista.ToArray
        Finally
            cn.Close()
        End Try
    End Function

    Private Shared Function NovoCliente(ByVal codigo As String, ByVal nome As String) As Integer
        ' Code and name are joined straight into the SQL text, so test values must not contain a
        ' quote.
        Sql("INSERT INTO Clientes (Codigo, Nome) VALUES ('" & codigo & "', '" & nome & "')")
        ' Returns the Id_Cliente the database assigned to the new row.
        Return CInt(Valor("SELECT Id_Cliente FROM Clientes WHERE Codigo = '" & codigo & "'"))
    End Function

    ''' <summary>An entry as the closing of an account writes it: the balance is left at 0.</summary>
    Private Shared Sub NovoLancamento(ByVal idCliente As Integer, ByVal data As Date, ByVal historico As String, ByVal quantia As Decimal)
        ' InvariantCulture makes the amount use a decimal point in the SQL, not the comma the
        ' screens show.
        Sql(String.Format(Globalization.CultureInfo.InvariantCulture,
                              "INSERT INTO ContaCorrente (Id_Cliente, Data, Historico, Valor, Saldo) VALUES ({0}, {1}, '{2}', {3}, 0)",
                              idCliente, Oper_Diversas.DataSql(data.Date.AddHours(12), True), historico, quantia))
    End Sub

    ''' <summary>
    ''' Preco 9.9 and Id_Un 0 are fixed. The caller gives only stock control, stock, cost and the
    ''' minimum and maximum.
    ''' </summary>
    Private Shared Sub NovoProduto(ByVal id As Integer, ByVal nome As String, ByVal controla As Boolean, ByVal estoque As Double,
                                   ByVal custo As Decimal, ByVal minimo As Double, ByVal maximo As Double)
        Sql(String.Format(Globalization.CultureInfo.InvariantCulture,
                              "INSERT INTO Produtos (Id_Produto, Nome, Preco, Id_Un, ControlarEstoque, Desativado, Estoque, PrecoCusto, EstoqueMinimo, EstoqueMaximo) " &
                              "VALUES ({0}, '{1}', 9.9, 0, {2}, False, {3}, {4}, {5}, {6})",
                              id, nome, If(controla, "True", "False"), estoque, custo, minimo, maximo))
    End Sub

    ''' <summary>An entry already made (Lancamentos only; the product's stock is set by the caller).</summary>
    Private Shared Sub NovoEntrada(ByVal produto As Integer, ByVal data As Date, ByVal quantidade As Double, ByVal custo As Decimal)
        ' Tipo 1 is an entry, the counterpart of the Tipo 2 output asserted in the output test.
        ' Each entry is dated at noon.
        Sql(String.Format(Globalization.CultureInfo.InvariantCulture,
                              "INSERT INTO Lancamentos (Id_Produto, Data, Tipo, Quantidade, Preco, Controle) VALUES ({0}, {1}, 1, {2}, {3}, '.')",
                              produto, Oper_Diversas.DataSql(data.Date.AddHours(12), True), quantidade, custo))
    End Sub

    ''' <summary>Estoque ▸ Lançamentos de entrada with the product's code typed and Enter pressed.</summary>
    Private Shared Function AbreLancamentos(ByVal codigo As String) As frmLancEntradaEstoque
        Dim f As New frmLancEntradaEstoque
        Tela.Responde(Sub() f.Show())
        f.Codigo_TextBox.Text = codigo
        ' Enter in the code field runs the product lookup. The assert after it stops the test when
        ' the code is not found.
        Dispara(f.Codigo_TextBox, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.NotEqual(Global.Comanda.My.Resources.F28_MSG_PROD_NAO_CADASTRADO, f.Nome_label.Text)
        Return f
    End Function

    ''' <summary>Conta corrente ▸ Manutenção with the customer's code typed and the field left.</summary>
    Private Shared Function AbreContaCorrente(ByVal codigo As String) As frmContaCorrente
        Dim f As New frmContaCorrente
        Tela.Responde(Sub() f.Show())
        f.Codigo_TextBox.Text = codigo
        ' Raising OnLostFocus runs the customer lookup, as leaving the field would.
        Dispara(f.Codigo_TextBox, "OnLostFocus", EventArgs.Empty)
        Assert.NotEqual(Global.Comanda.My.Resources.F22_MSG_CLIENTE_NAO_CADASTRADO, f.Nome_label.Text)
        Return f
    End Function

    ''' <summary>One entry typed in the maintenance screen: credit (payment) or debit, then Incluir.</summary>
    Private Shared Sub Lanca(ByVal f As frmContaCorrente, ByVal data As String, ByVal historico As String, ByVal quantia As String, ByVal credito As Boolean)
        f.Data_MaskedTextBox.Text = data
        f.Historico_TextBox.Text = historico
        f.Valor_TextBox.Text = quantia
        ' Checked means credit (a payment); unchecked means debit.
        f.DebitoCredito_CheckBox.Checked = credito
        Tela.Responde(Sub() f.Incluir_Button.PerformClick())
        ' Any message means the entry was refused, so the test stops here instead of at a later
        ' balance check.
        Assert.Empty(Tela.Mensagens)
    End Sub

    ''' <summary>The data table behind the last report opened on screen (frmReportView).</summary>
    Private Shared Function DadosDoRelatorio() As DataTable
        ' The most recently opened report viewer is the one the caller's report call just showed.
        Dim rel As frmReportView = Application.OpenForms.OfType(Of frmReportView).Last
        ' The viewer fills its grid in its Load, once the window is up.
        Application.DoEvents()
        Assert.Empty(Tela.Mensagens)
        ' The grid named Grade is bound straight to a DataTable, which is returned after the
        ' viewer closes.
        Dim dados As DataTable = CType(Tela.Controle(Of DataGridView)(rel, "Grade").DataSource, DataTable)
        rel.Close()
        Return dados
    End Function

    ''' <summary>Raises a control's event as the user's action would (OnClick, OnKeyDown, OnLostFocus…).</summary>
    Private Shared Sub Dispara(ByVal ctl As Control, ByVal metodo As String, ByVal e As EventArgs)
        ' The protected On… method is looked up on Control and invoked on the given control, so an
        ' override in a subclass also runs.
        GetType(Control).GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {e})
    End Sub

    ''' <summary>Types into a text box through its KeyPress handlers; an unhandled key is inserted at the end.</summary>
    Private Shared Sub Digita(ByVal tb As TextBox, ByVal texto As String)
        For Each c As Char In texto
            Dim e As New KeyPressEventArgs(c)
            Dispara(tb, "OnKeyPress", e)
            ' A handler that sets Handled owns the text, for example to insert the mask
            ' characters. Otherwise the key is applied here.
            If Not e.Handled Then
                ' Backspace (ChrW(8)) drops the last character and does nothing on an empty box.
                If e.KeyChar = ChrW(8) Then
                    If tb.TextLength > 0 Then tb.Text = tb.Text.Substring(0, tb.TextLength - 1)
                ElseIf e.KeyChar <> ChrW(0) Then
                    tb.Text &= e.KeyChar
                End If
            End If
        Next
    End Sub

#End Region

End Class
