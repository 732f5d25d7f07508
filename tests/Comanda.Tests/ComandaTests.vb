Imports System.IO
Imports System.Reflection

''' <summary>
''' J22–J27, J29, J93: the order window (frmComanda1) and the screens it opens. The program is started and
''' logged in as on a real start, so the Comanda menu is locked (licence); the order window is then opened the
''' way the account board does it (Comanda ▸ Contas handler, then a tab of the board), and driven through its
''' own buttons and handlers. Plus the rules these jobs rest on: totals, service fee, stock block.
''' </summary>
Public Class ComandaTests

#Region "Helpers"

    ''' <summary>Starts the program, logs in as admin and writes the test's accounts, products and client.</summary>
    Private Shared Sub Inicia(Optional ByVal parametros As String = Nothing)
        AmbienteTeste.PastaVazia()
        Dim janela As MDIParent1 = AmbienteTeste.Entra()
        Assert.False(janela.Comanda_ToolStripMenuItem.Enabled)
        Tela.Mensagens.Clear()
        Sql("INSERT INTO Contas (Id_Conta, Nome, TaxaServico) VALUES (1, 'Mesa 01', 10), (2, 'Mesa 02', 10)")
        Sql("INSERT INTO Grupos (Id_Grupo, Grupo, Icone_Grupo) VALUES (1, 'Bebidas', ''), (2, 'Pratos', '')")
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Preco, Id_Local, Id_Grupo, Id_Un, IncideTxServico, EnviarPedido, ObsPedido, ControlarEstoque, Estoque, Icone_Produto) VALUES " &
            "(1, 'Refrigerante', 6.5, 1, 1, 0, -1, 0, 0, 0, 0, ''), (2, 'Cerveja', 9.9, 1, 1, 0, -1, 0, 0, -1, 10, ''), " &
            "(3, 'Filé com fritas', 48, 1, 2, 0, -1, -1, -1, 0, 0, ''), (4, 'Água', 4, 1, 1, 0, 0, 0, 0, 0, 0, '')")
        Sql("INSERT INTO Clientes (Id_Cliente, Codigo, Nome, TaxaEntrega, TaxaServico) VALUES (200001, '1001', 'Ana Souza', 7.5, 8)")
        Sql("INSERT INTO Contas (Id_Conta, Nome, Ocupante, CodigoCliente, TaxaServico, Aberta) VALUES (200001, 'Ana Souza', 'Ana Souza', '1001', 0, -1)")
        If parametros IsNot Nothing Then
            Sql("UPDATE Parametros SET " & parametros & " WHERE Id = 1")
            ' The rights are cached at login; Configurações reloads the one that hangs on Parametros when it saves.
            Dim cn As Object = AmbienteTeste.Conexao()
            Dim permissoes(8) As Boolean
            ReservaPermissao.GetPermissao(permissoes, 1, cn, 0, 1)
            cn.Close()
        End If
    End Sub

    ''' <summary>Opens a tab from the board of its menu handler (Comanda ▸ Contas or ▸ Clientes / Entrega).</summary>
    Private Shared Function AbreConta(ByVal idConta As Integer, Optional ByVal menu As String = "ComandaOperador_ToolStripMenuItem_Click") As frmComanda1
        Janelas.Menu(menu)
        Dim quadro As Form = If(menu = "ComandaOperador_ToolStripMenuItem_Click", CType(Formularios.frmQuadroContas, Form), Formularios.frmQuadroClientes)
        Dim lista As ListView = Tela.Controle(Of ListView)(quadro, "ListView1")
        lista.Items(idConta.ToString).Selected = True
        Evento(quadro, If(menu = "ComandaOperador_ToolStripMenuItem_Click", "ListView1_ItemActivate", "ListView1_Click"))
        Return Application.OpenForms.OfType(Of frmComanda1).Single(Function(f) CInt(f.Tag) = idConta)
    End Function

    ''' <summary>Types a product code and a quantity and clicks Incluir; respostas answer the windows that open.</summary>
    Private Shared Sub Inclui(ByVal cmd As frmComanda1, ByVal codigo As String, ByVal quantidade As String, ByVal ParamArray respostas() As Action(Of Form))
        Tela.Controle(Of TextBox)(cmd, "CodigoProduto_TextBox").Text = codigo
        Tela.Controle(Of TextBox)(cmd, "Quantidade_TextBox").Text = quantidade
        Tela.Responde(Sub() Tela.Controle(Of Button)(cmd, "Incluir_Button").PerformClick(), respostas)
    End Sub

    Private Shared Function Botao(ByVal cmd As frmComanda1, ByVal nome As String) As ToolStripItem
        Return Tela.Controle(Of ToolStrip)(cmd, "ToolStrip1").Items(nome)
    End Function

    ''' <summary>Sum of items, service (or delivery fee) and total, as the three labels show them.</summary>
    Private Shared Function Totais(ByVal cmd As frmComanda1) As String
        Return String.Join(" ", {"SomaConta_Label", "TotalServico_Label", "TotalConta_Label"}.Select(Function(n) Tela.Controle(Of Label)(cmd, n).Text))
    End Function

    Private Shared Function Itens(ByVal cmd As frmComanda1) As String
        Return String.Join("; ", Tela.Controle(Of ListView)(cmd, "Comanda_ListView").Items.Cast(Of ListViewItem).
                           Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(2).Text & " " & i.SubItems(4).Text))
    End Function

    ''' <summary>Selects an item of the account list and clicks it, as the user does to change or delete it.</summary>
    Private Shared Sub ClicaItem(ByVal cmd As frmComanda1, ByVal indice As Integer)
        Dim lista As ListView = Tela.Controle(Of ListView)(cmd, "Comanda_ListView")
        lista.Items(indice).Selected = True
        Evento(cmd, "Comanda_ListView_Click", remetente:=lista)
    End Sub

#End Region

    <Fact>
    Public Sub J22_lanca_pelo_codigo_e_pela_lista_altera_exclui_e_recusa_quantidade_vazia()
        Inicia()
        Try
            Dim cmd As frmComanda1 = AbreConta(1)
            Inclui(cmd, "1", "2")
            Inclui(cmd, "4", "3")
            ' From the list: Lista shows it, a click on a product takes its code.
            Tela.Controle(Of Button)(cmd, "PesquisaProdutos_Button").PerformClick()
            Dim produtos As ListView = Tela.Controle(Of ListView)(cmd, "Produtos_ListView")
            Assert.True(produtos.Visible)
            produtos.Items("2").Selected = True
            Evento(cmd, "Produtos_ListView_Click", remetente:=produtos)
            Tela.Responde(Sub() Tela.Controle(Of Button)(cmd, "Incluir_Button").PerformClick())
            Assert.Equal("Refrigerante 2 13,00; Água 3 12,00; Cerveja 1 9,90", Itens(cmd))
            Assert.Equal("34,90 2,29 37,19", Totais(cmd))

            ' Quantity left empty: the program's own message, nothing added.
            Inclui(cmd, "1", "")
            Assert.Equal(Global.Comanda.My.Resources.Resources.F20_MSG_QUANT_PROD_NULO, Tela.Mensagens.Single)
            Assert.Equal(3, CInt(Valor("SELECT COUNT(*) FROM Comanda WHERE Id_Conta = 1")))

            ' Change the water to 1, then delete the beer (confirmation answered Yes).
            ClicaItem(cmd, 1)
            Tela.Controle(Of TextBox)(cmd, "Quantidade_TextBox").Text = "1"
            Tela.Responde(Sub() Tela.Controle(Of Button)(cmd, "Salva_Button").PerformClick())
            ClicaItem(cmd, 2)
            Tela.Responde(Sub() Botao(cmd, "Excluir_ToolStripButton").PerformClick(), Tela.Botao(DialogResult.Yes))
            Assert.Equal("Refrigerante 2 13,00; Água 1 4,00", Itens(cmd))
            Assert.Equal("17,00 1,30 18,30", Totais(cmd))
            Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM Comanda WHERE Id_Conta = 1")))
            ' The first item marks the start of the stay, read by the bill and the summary.
            Assert.NotNull(Valor("SELECT DataIniMov FROM Contas WHERE Id_Conta = 1"))
        Finally
            Fecha()
        End Try
    End Sub

    ''' <summary>Typing 45 passes through 4 (Água, 4,00); 45 has no price, so it must be typed, not taken from Água.</summary>
    <Fact>
    Public Sub J22_produto_sem_preco_nao_leva_o_preco_do_anterior()
        Inicia()
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Preco, Id_Local, Id_Grupo, Id_Un, IncideTxServico, EnviarPedido, ObsPedido, ControlarEstoque, Estoque, Icone_Produto) VALUES " &
            "(45, 'Porção do dia', 0, 1, 2, 0, -1, 0, 0, 0, 0, '')")
        Try
            Dim cmd As frmComanda1 = AbreConta(1)
            Tela.Controle(Of TextBox)(cmd, "CodigoProduto_TextBox").Text = "4"
            Inclui(cmd, "45", "1")
            Assert.Equal(Global.Comanda.My.Resources.Resources.F20_MSG_PRECO_PROD_NULO, Tela.Mensagens.Single)
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM Comanda WHERE Id_Conta = 1")))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J23_pedido_com_observacao_vai_ao_monitor_da_cozinha()
        Inicia()
        Try
            ' Kitchen sends its orders to the monitor only (Cadastros ▸ Locais).
            Sql("UPDATE Locais SET EnviarRelatorio = -1, OndeEnviarPedido = 1 WHERE Id_Local = 1")
            Dim cmd As frmComanda1 = AbreConta(1)
            Inclui(cmd, "3", "1", Sub(f)
                                      Assert.Equal("Filé com fritas", Tela.Controle(Of Label)(f, "NomeProduto_Label").Text)
                                      Tela.Controle(Of TextBox)(f, "Observacao_TextBox").Text = "bem passado"
                                      Tela.Controle(Of Button)(f, "Aceitar_Button").PerformClick()
                                  End Sub)
            Assert.Equal("bem passado", CStr(Valor("SELECT ObservPedido FROM Comanda")))
            Assert.True(Botao(cmd, "EnviaPedidos_ToolStripButton").Enabled)

            Tela.Responde(Sub() Botao(cmd, "EnviaPedidos_ToolStripButton").PerformClick())
            Assert.False(CBool(Valor("SELECT PedidoPendente FROM Comanda")))
            Assert.False(Botao(cmd, "EnviaPedidos_ToolStripButton").Enabled)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J24_cupom_da_conta_sai_no_caixa_e_grava_numero_e_total()
        Inicia()
        Try
            Sql("UPDATE Locais SET EnviarRelatorio = -1 WHERE Id_Local = 2")
            Dim cmd As frmComanda1 = AbreConta(1)
            Inclui(cmd, "1", "2")
            Inclui(cmd, "4", "3")
            Dim antes As HashSet(Of String) = ExternosTests.PdfsAgora()
            Tela.Responde(Sub() Botao(cmd, "Imprimir_ToolStripButton").PerformClick(),
                          Sub(f)
                              Assert.Equal("Mesa 01", Tela.Controle(Of Label)(f, "NomeConta_Label").Text)
                              Tela.Controle(Of TextBox)(f, "QuantidadePessoas_TextBox").Text = "2"
                              Tela.Controle(Of Button)(f, "Aceitar_Button").PerformClick()
                          End Sub)
            Dim texto As String = ExternosTests.TextoImpresso(antes, "Total R$")
            Assert.Contains("N.: 0001", texto)
            Assert.Contains("  2 Refrigerante           6,50    13,00", texto)
            Assert.Contains("Serviço.:        1,30", texto)
            Assert.Contains("Total R$:       26,30", texto)
            Assert.Contains("[ 26,30/2 = 13,15 cada ]", texto)
            Assert.Equal("True 1 26.3 2", String.Join(" ", {"Impressa", "NumeroCupom", "Total", "QuantPessoas"}.Select(
                                                         Function(c) Convert.ToString(Valor("SELECT " & c & " FROM Contas WHERE Id_Conta = 1"), Globalization.CultureInfo.InvariantCulture))))
            Assert.Equal(1, CInt(Valor("SELECT NumeroCupom FROM Locais WHERE Id_Local = 2")))
            Assert.EndsWith("0001", Tela.Controle(Of Label)(cmd, "NumeroCupom_Label").Text)
            ' A printed bill lets the account be closed.
            Assert.True(Botao(cmd, "EncerrarConta_ToolStripButton").Enabled)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J25_conta_de_entrega_cobra_a_taxa_de_entrega_do_cliente()
        Inicia()
        Try
            Dim cmd As frmComanda1 = AbreConta(200001, "QuadroClientesEntregaEmDomicilio_ToolStripMenuItem_Click")
            Inclui(cmd, "1", "2")
            Assert.Equal(Global.Comanda.My.Resources.Resources.F20_TIT_ENTREGA, Tela.Controle(Of Label)(cmd, "Label_Servico").Text)
            Assert.Equal("13,00 7,50 20,50", Totais(cmd))
            ' The delivery bill dialog offers the same fee; the bill takes the next number of the cashier's counter.
            ' A fee changed there is the bill's: the window's totals, which Encerrar conta takes, follow it.
            Sql("UPDATE Locais SET EnviarRelatorio = -1, NumeroCupom = 5 WHERE Id_Local = 2")
            Dim taxa As String = Nothing
            Tela.Responde(Sub() Botao(cmd, "Imprimir_ToolStripButton").PerformClick(),
                          Sub(f)
                              taxa = Tela.Controle(Of TextBox)(f, "TaxaEntrega_TextBox").Text
                              Tela.Controle(Of TextBox)(f, "TaxaEntrega_TextBox").Text = "8,00"
                              Tela.Controle(Of Button)(f, "Aceitar_Button").PerformClick()
                          End Sub)
            Assert.Equal("7,50", taxa)
            Assert.Equal(6, CInt(Valor("SELECT NumeroCupom FROM Contas WHERE Id_Conta = 200001")))
            Assert.Equal("13,00 8,00 21,00", Totais(cmd))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J26_resumo_da_conta_no_monitor()
        Inicia()
        Try
            Dim cmd As frmComanda1 = AbreConta(1)
            Inclui(cmd, "1", "2")
            Inclui(cmd, "4", "3")
            Botao(cmd, "Resumo_ToolStripButton").PerformClick()
            Application.DoEvents()
            Dim linhas As String() = Formularios.frmMonitor.ListBox1.Items.Cast(Of Object).Select(Function(i) i.ToString.Trim).ToArray
            Assert.Contains(linhas, Function(l) l.StartsWith("Refrigerante") AndAlso l.EndsWith("13,00"))
            Assert.Contains(linhas, Function(l) l.StartsWith("Água") AndAlso l.EndsWith("12,00"))
            Assert.Contains(linhas, Function(l) l.StartsWith(Global.Comanda.My.Resources.Resources.R07_TIT_TOTAL_DA_CONTA.Trim) AndAlso l.EndsWith("26,30"))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J27_encerra_com_duas_formas_de_pagamento_no_faturamento_e_no_caixa()
        Inicia("EncerrarCtaSemCupom = -1")
        Try
            Dim cmd As frmComanda1 = AbreConta(1)
            Inclui(cmd, "1", "2")
            Inclui(cmd, "4", "3")
            Tela.Responde(Sub() Botao(cmd, "EncerrarConta_ToolStripButton").PerformClick(),
                          Sub(f)
                              Assert.Equal("26,30", Tela.Controle(Of Label)(f, "TotalReceber_Label").Text)
                              Tela.Controle(Of TextBox)(f, "Valor_000").Text = "20,00"
                              Tela.Controle(Of TextBox)(f, "Valor_001").Text = "6,30"
                              ' Clicked from the message loop, so the summary it opens gets the next answer.
                              f.BeginInvoke(New Action(AddressOf Tela.Controle(Of Button)(f, "Encerrar_Button").PerformClick))
                          End Sub,
                          Sub(f) Tela.Controle(Of Button)(f, "EncerrarSemImprimir_Button").PerformClick())
            Assert.Equal(Global.Comanda.My.Resources.Resources.F25_MSG_RECEB_REGISTRADO.Trim, Tela.Mensagens.Last)
            Assert.False(cmd.Created)
            Assert.Equal("26.3 20 6.3 1.3", String.Join(" ", {"TotalConta", "Valor01", "Valor02", "Comissao"}.Select(
                                                               Function(c) Convert.ToString(Valor("SELECT " & c & " FROM Faturamento WHERE Id_Conta = 1"), Globalization.CultureInfo.InvariantCulture))))
            Assert.Equal(26.3D, CDec(Valor("SELECT Soma FROM SaldoCaixa WHERE Id = 1")))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM Comanda")))
            Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM ComandaFechada WHERE Id_Conta = 1")))
            Assert.Equal(0, CInt(Valor("SELECT Aberta FROM Contas WHERE Id_Conta = 1")))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J29_transferir_pelo_botao_da_comanda_leva_a_conta_inteira()
        Inicia()
        Try
            Dim cmd As frmComanda1 = AbreConta(1)
            Inclui(cmd, "1", "2")
            Inclui(cmd, "4", "3")
            Botao(cmd, "Transferir_ToolStripButton").PerformClick()
            Application.DoEvents()
            Dim transfere As frmTransfereConta = Application.OpenForms.OfType(Of frmTransfereConta).Single
            Dim origem As TextBox = Tela.Controle(Of TextBox)(transfere, "CodigoConta1_TextBox")
            Dim destino As TextBox = Tela.Controle(Of TextBox)(transfere, "CodigoConta2_TextBox")
            Assert.Equal("1", origem.Text)
            destino.Text = "2"
            Evento(transfere, "CodigoConta_TextBox_KeyDown", New KeyEventArgs(Keys.Enter), origem)
            Evento(transfere, "CodigoConta_TextBox_KeyDown", New KeyEventArgs(Keys.Enter), destino)
            ' Confirmation answered Yes; the timed notice (MsgBoxTimer) closed.
            Tela.Responde(Sub() Tela.Controle(Of Button)(transfere, "Aceitar_Button").PerformClick(), Sub(f) f.Close())
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM Comanda WHERE Id_Conta = 1")))
            Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM Comanda WHERE Id_Conta = 2")))

            ' A transfer that fails midway (the source account has no service rate) shows its error and no success notice.
            Sql("UPDATE Contas SET TaxaServico = NULL WHERE Id_Conta = 2")
            Botao(AbreConta(2), "Transferir_ToolStripButton").PerformClick()
            Application.DoEvents()
            transfere = Application.OpenForms.OfType(Of frmTransfereConta).Single
            origem = Tela.Controle(Of TextBox)(transfere, "CodigoConta1_TextBox")
            destino = Tela.Controle(Of TextBox)(transfere, "CodigoConta2_TextBox")
            destino.Text = "1"
            Evento(transfere, "CodigoConta_TextBox_KeyDown", New KeyEventArgs(Keys.Enter), origem)
            Evento(transfere, "CodigoConta_TextBox_KeyDown", New KeyEventArgs(Keys.Enter), destino)
            Dim avisou As Boolean = False
            Tela.Responde(Sub() Tela.Controle(Of Button)(transfere, "Aceitar_Button").PerformClick(),
                          Sub(f)
                              avisou = True
                              f.Close()
                          End Sub)
            Assert.False(avisou)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J93_arrastar_um_item_para_outra_comanda_aberta()
        Inicia("ShowMultiplasComandas = -1, ExigirSenhaExcluirProd = 0")
        Try
            Dim cmd1 As frmComanda1 = AbreConta(1)
            Inclui(cmd1, "1", "2")
            Inclui(cmd1, "4", "3")
            Dim cmd2 As frmComanda1 = AbreConta(2)
            Dim lista1 As ListView = Tela.Controle(Of ListView)(cmd1, "Comanda_ListView")
            Dim lista2 As ListView = Tela.Controle(Of ListView)(cmd2, "Comanda_ListView")
            ' What ListView_ItemDrag records before DoDragDrop: the account the item is dragged from.
            lista1.Tag = 1
            Dim soltar As New DragEventArgs(New DataObject(lista1.Items(1)), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)
            Tela.Responde(Sub() Evento(cmd2, "ListView_DragDrop", soltar, lista2), Tela.Botao(DialogResult.Yes))
            Assert.Equal("Água 3 12,00", Itens(cmd2))
            Assert.Equal("12,00 0,00 12,00", Totais(cmd2))
            Assert.Equal(2, CInt(Valor("SELECT Id_Conta FROM Comanda WHERE Id_Produto = 4")))
        Finally
            Fecha()
        End Try
    End Sub

#Region "Rules the jobs rest on"

    ''' <summary>Comanda.CalculaTotaisConta was empty: the labels stayed blank and Imprimir/Resumo did nothing.</summary>
    <Fact>
    Public Sub Totais_somam_os_itens_o_servico_de_cada_item_e_na_entrega_a_taxa()
        AmbienteTeste.PastaVazia()
        Dim dt As New DataTable
        dt.Columns.Add("Quantidade", GetType(Double))
        dt.Columns.Add("Preco", GetType(Decimal))
        dt.Columns.Add("TaxaServico", GetType(Single))
        dt.Rows.Add(2, 6.5D, 10.0F)
        dt.Rows.Add(3, 3.33D, 10.0F)
        dt.Rows.Add(3, 4D, 0.0F)
        Dim soma As New Label, servico As New Label, total As New Label
        Global.Comanda.Comanda.CalculaTotaisConta(dt, soma, servico, total)
        ' 13,00 + 9,99 + 12,00; service 1,30 + 1,00 (9,99 × 10 % rounded) on the items that carry it.
        Assert.Equal("34,99 2,30 37,29", String.Join(" ", soma.Text, servico.Text, total.Text))
        Global.Comanda.Comanda.CalculaTotaisConta(dt, soma, servico, total, 7.5D)
        Assert.Equal("34,99 7,50 42,49", String.Join(" ", soma.Text, servico.Text, total.Text))
    End Sub

    ''' <summary>SelecFormComanda §5 read the fees swapped: a C/C client tab must charge the client's service percent.</summary>
    <Fact>
    Public Sub Conta_de_cliente_cc_cobra_o_servico_do_cliente_e_nao_a_taxa_de_entrega()
        Inicia()
        Try
            Dim cmd As frmComanda1 = AbreConta(200001, "ComandaCliente_ToolStripMenuItem_Click")
            Inclui(cmd, "1", "2")
            Assert.Equal("13,00 1,04 14,04", Totais(cmd))
            Assert.Equal(8.0F, CSng(Valor("SELECT TaxaServico FROM Comanda")))
        Finally
            Fecha()
        End Try
    End Sub

    ''' <summary>Incluir never checked the stock: with ImpedirLancSemEstoque a product under stock control is refused
    ''' beyond its stock less what open accounts already hold.</summary>
    <Fact>
    Public Sub Sem_saldo_de_estoque_o_item_e_recusado()
        Inicia("ImpedirLancSemEstoque = -1")
        Try
            Sql("INSERT INTO Comanda (Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data) VALUES ('.', 2, 2, 8, 9.9, @Data)", "@Data", Now)
            Dim cmd As frmComanda1 = AbreConta(1)
            Inclui(cmd, "2", "3")
            Assert.Equal(Global.Comanda.My.Resources.Resources.F20_MSG_SALDO_ESTOQUE_INSUF & " 2", String.Join(" | ", Tela.Mensagens))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM Comanda WHERE Id_Conta = 1")))
            Inclui(cmd, "2", "2")
            Assert.Equal("Cerveja 2 19,80", Itens(cmd))
        Finally
            Fecha()
        End Try
    End Sub

#End Region

End Class
