Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent1))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.Arquivo_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Contribuinte_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Administração_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Configuracoes_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgendamentoBackup_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.AuditoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelaComandasEncerradas_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelaComandasAbertas_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelaFaturamento_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelaAcumuladoCaixa_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelaTaxaDeServico_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotaisContasEncerradasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Processamentos_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZerarTaxaServicoConta_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LimparLancamentosDeContasCorrente_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MigracaoDeVersao_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Utililarios_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItensDeCaixa_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnidadeMedidas_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Computadores_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.CadastroUsuarios_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastroPapeis_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PermissoesMenu_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PermissoesAtividades_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.DadosConexao_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetiradaDeCaixa_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuprimentoDeCaixa_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopiaDeSegurança_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReparaBancoDeDados_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TrocaUsuario_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlteraSenha_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.Sair_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cadastros_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastroContas_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastroProdutos_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastroGarcons_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastroLocais_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastroGrupos_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastroObsPedidos_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Comanda_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComandaGarcomContas_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecaoGarcomFoto_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecaoNumGarcomConta_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecaoGarcomCodigo_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComandaContas_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComandaGarcomClientesCC_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComandaClienteCC_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadroClientesEntregaEmDomicilio_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TransfereItem_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransfereConta_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuadroContasDesativadas_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relatorios_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoMonitor_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relatorio_AcumuladoNoCaixa_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relatorio_FaturamentoDiario_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relatorio_FaturamentoMensal_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relatorio_ResumoDiarioPorConta_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relatorio_ResumoMensalPorConta_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relatorio_TotaisDasContas_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumoTaxaEntrega_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relatorio_ResumoDosImpostos_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmissaoCupomDaConta_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Relatorio_ResumoProdutosVendidos_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatorioFaturamentoDiaADia_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContaCorrente_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastroDeClientes_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManutencaoContaCorrente_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExtratoContaCorrente_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtualizaSaldoContaCorrente1_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatorioSaldoCC_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtualizaSaldoContasCorrente2_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.Estoque_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LancamentosDeEntrada_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManutencaoDosSaldosEstoque_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.Relatorio_Inventario_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatorioQuantidadeAComprar_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ferramentas_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBar_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ajuda_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Conteudo_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuscaAjuda_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndiceAjuda_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdiomaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Portugues_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Espanhol_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ingles_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ingles_US_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Registro_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Atualizacao_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.SobreAplicativo_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador1_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InterfaceAndroid_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComunicaçãoAndroid_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PedidosNoMonitor_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastrodeDispositivos_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.Porta_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel13 = New System.Windows.Forms.ToolStripLabel()
        Me.Contas_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Produtos_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.Garcons_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ComandaContas_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ComandaGarcom_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel()
        Me.Print1_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel()
        Me.Print2_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel10 = New System.Windows.Forms.ToolStripLabel()
        Me.CupomConta_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel14 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel11 = New System.Windows.Forms.ToolStripLabel()
        Me.Calculadora_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel12 = New System.Windows.Forms.ToolStripLabel()
        Me.Help_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelCapsLock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelNumLock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.AvisoVencimentoLabel = New System.Windows.Forms.Label()
        Me.ImageList_Produtos = New System.Windows.Forms.ImageList(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList_FotoGarcons = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList_Contas = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList_CtaClientes = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Arquivo_ToolStripMenuItem, Me.Cadastros_ToolStripMenuItem, Me.Comanda_ToolStripMenuItem, Me.Relatorios_ToolStripMenuItem, Me.ContaCorrente_ToolStripMenuItem, Me.Estoque_ToolStripMenuItem, Me.Ferramentas_ToolStripMenuItem, Me.Ajuda_ToolStripMenuItem, Me.Separador1_ToolStripMenuItem, Me.InterfaceAndroid_ToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip, "MenuStrip")
        Me.MenuStrip.Name = "MenuStrip"
        Me.HelpProvider1.SetShowHelp(Me.MenuStrip, CType(resources.GetObject("MenuStrip.ShowHelp"), Boolean))
        '
        'Arquivo_ToolStripMenuItem
        '
        Me.Arquivo_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Contribuinte_ToolStripMenuItem, Me.ToolStripSeparator3, Me.Administração_ToolStripMenuItem, Me.RetiradaDeCaixa_ToolStripMenuItem, Me.SuprimentoDeCaixa_ToolStripMenuItem, Me.ToolStripSeparator4, Me.CopiaDeSegurança_ToolStripMenuItem, Me.ReparaBancoDeDados_ToolStripMenuItem, Me.ToolStripSeparator5, Me.TrocaUsuario_ToolStripMenuItem, Me.AlteraSenha_ToolStripMenuItem, Me.ToolStripSeparator11, Me.Sair_ToolStripMenuItem})
        resources.ApplyResources(Me.Arquivo_ToolStripMenuItem, "Arquivo_ToolStripMenuItem")
        Me.Arquivo_ToolStripMenuItem.Name = "Arquivo_ToolStripMenuItem"
        Me.Arquivo_ToolStripMenuItem.Tag = "10000"
        '
        'Contribuinte_ToolStripMenuItem
        '
        Me.Contribuinte_ToolStripMenuItem.Image = My.Resources.Resources.Contribuinte
        Me.Contribuinte_ToolStripMenuItem.Name = "Contribuinte_ToolStripMenuItem"
        resources.ApplyResources(Me.Contribuinte_ToolStripMenuItem, "Contribuinte_ToolStripMenuItem")
        Me.Contribuinte_ToolStripMenuItem.Tag = "10100"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Tag = "0"
        '
        'Administração_ToolStripMenuItem
        '
        Me.Administração_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Configuracoes_ToolStripMenuItem, Me.AgendamentoBackup_ToolStripMenuItem, Me.ToolStripSeparator13, Me.AuditoriaToolStripMenuItem, Me.Processamentos_ToolStripMenuItem, Me.ToolStripSeparator9, Me.ItensDeCaixa_ToolStripMenuItem, Me.UnidadeMedidas_ToolStripMenuItem, Me.Computadores_ToolStripMenuItem, Me.ToolStripSeparator15, Me.CadastroUsuarios_ToolStripMenuItem, Me.CadastroPapeis_ToolStripMenuItem, Me.PermissoesMenu_ToolStripMenuItem, Me.PermissoesAtividades_ToolStripMenuItem, Me.ToolStripSeparator17, Me.DadosConexao_ToolStripMenuItem})
        Me.Administração_ToolStripMenuItem.Image = My.Resources.Resources.Administração2
        Me.Administração_ToolStripMenuItem.Name = "Administração_ToolStripMenuItem"
        resources.ApplyResources(Me.Administração_ToolStripMenuItem, "Administração_ToolStripMenuItem")
        Me.Administração_ToolStripMenuItem.Tag = "10200"
        '
        'Configuracoes_ToolStripMenuItem
        '
        Me.Configuracoes_ToolStripMenuItem.Image = My.Resources.Resources.Configuracoes
        Me.Configuracoes_ToolStripMenuItem.Name = "Configuracoes_ToolStripMenuItem"
        resources.ApplyResources(Me.Configuracoes_ToolStripMenuItem, "Configuracoes_ToolStripMenuItem")
        Me.Configuracoes_ToolStripMenuItem.Tag = "10210"
        '
        'AgendamentoBackup_ToolStripMenuItem
        '
        Me.AgendamentoBackup_ToolStripMenuItem.Image = My.Resources.Resources.Backup
        Me.AgendamentoBackup_ToolStripMenuItem.Name = "AgendamentoBackup_ToolStripMenuItem"
        resources.ApplyResources(Me.AgendamentoBackup_ToolStripMenuItem, "AgendamentoBackup_ToolStripMenuItem")
        Me.AgendamentoBackup_ToolStripMenuItem.Tag = "10220"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'AuditoriaToolStripMenuItem
        '
        Me.AuditoriaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabelaComandasEncerradas_ToolStripMenuItem, Me.TabelaComandasAbertas_ToolStripMenuItem, Me.TabelaFaturamento_ToolStripMenuItem, Me.TabelaAcumuladoCaixa_ToolStripMenuItem, Me.TabelaTaxaDeServico_ToolStripMenuItem, Me.TotaisContasEncerradasToolStripMenuItem})
        Me.AuditoriaToolStripMenuItem.Image = My.Resources.Resources.Lupa
        Me.AuditoriaToolStripMenuItem.Name = "AuditoriaToolStripMenuItem"
        resources.ApplyResources(Me.AuditoriaToolStripMenuItem, "AuditoriaToolStripMenuItem")
        Me.AuditoriaToolStripMenuItem.Tag = "10230"
        '
        'TabelaComandasEncerradas_ToolStripMenuItem
        '
        Me.TabelaComandasEncerradas_ToolStripMenuItem.Image = My.Resources.Resources.Lupa
        Me.TabelaComandasEncerradas_ToolStripMenuItem.Name = "TabelaComandasEncerradas_ToolStripMenuItem"
        resources.ApplyResources(Me.TabelaComandasEncerradas_ToolStripMenuItem, "TabelaComandasEncerradas_ToolStripMenuItem")
        Me.TabelaComandasEncerradas_ToolStripMenuItem.Tag = "10231"
        '
        'TabelaComandasAbertas_ToolStripMenuItem
        '
        Me.TabelaComandasAbertas_ToolStripMenuItem.Image = My.Resources.Resources.Lupa
        Me.TabelaComandasAbertas_ToolStripMenuItem.Name = "TabelaComandasAbertas_ToolStripMenuItem"
        resources.ApplyResources(Me.TabelaComandasAbertas_ToolStripMenuItem, "TabelaComandasAbertas_ToolStripMenuItem")
        Me.TabelaComandasAbertas_ToolStripMenuItem.Tag = "10232"
        '
        'TabelaFaturamento_ToolStripMenuItem
        '
        Me.TabelaFaturamento_ToolStripMenuItem.Image = My.Resources.Resources.Lupa
        Me.TabelaFaturamento_ToolStripMenuItem.Name = "TabelaFaturamento_ToolStripMenuItem"
        resources.ApplyResources(Me.TabelaFaturamento_ToolStripMenuItem, "TabelaFaturamento_ToolStripMenuItem")
        Me.TabelaFaturamento_ToolStripMenuItem.Tag = "10233"
        '
        'TabelaAcumuladoCaixa_ToolStripMenuItem
        '
        Me.TabelaAcumuladoCaixa_ToolStripMenuItem.Image = My.Resources.Resources.Lupa
        Me.TabelaAcumuladoCaixa_ToolStripMenuItem.Name = "TabelaAcumuladoCaixa_ToolStripMenuItem"
        resources.ApplyResources(Me.TabelaAcumuladoCaixa_ToolStripMenuItem, "TabelaAcumuladoCaixa_ToolStripMenuItem")
        Me.TabelaAcumuladoCaixa_ToolStripMenuItem.Tag = "10234"
        '
        'TabelaTaxaDeServico_ToolStripMenuItem
        '
        Me.TabelaTaxaDeServico_ToolStripMenuItem.Image = My.Resources.Resources.Lupa
        Me.TabelaTaxaDeServico_ToolStripMenuItem.Name = "TabelaTaxaDeServico_ToolStripMenuItem"
        resources.ApplyResources(Me.TabelaTaxaDeServico_ToolStripMenuItem, "TabelaTaxaDeServico_ToolStripMenuItem")
        Me.TabelaTaxaDeServico_ToolStripMenuItem.Tag = "10235"
        '
        'TotaisContasEncerradasToolStripMenuItem
        '
        Me.TotaisContasEncerradasToolStripMenuItem.Image = My.Resources.Resources.Lupa
        Me.TotaisContasEncerradasToolStripMenuItem.Name = "TotaisContasEncerradasToolStripMenuItem"
        resources.ApplyResources(Me.TotaisContasEncerradasToolStripMenuItem, "TotaisContasEncerradasToolStripMenuItem")
        '
        'Processamentos_ToolStripMenuItem
        '
        Me.Processamentos_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZerarTaxaServicoConta_ToolStripMenuItem, Me.LimparLancamentosDeContasCorrente_ToolStripMenuItem, Me.MigracaoDeVersao_ToolStripMenuItem, Me.Utililarios_ToolStripMenuItem})
        Me.Processamentos_ToolStripMenuItem.Image = My.Resources.Resources.Processamentos
        Me.Processamentos_ToolStripMenuItem.Name = "Processamentos_ToolStripMenuItem"
        resources.ApplyResources(Me.Processamentos_ToolStripMenuItem, "Processamentos_ToolStripMenuItem")
        Me.Processamentos_ToolStripMenuItem.Tag = "10250"
        '
        'ZerarTaxaServicoConta_ToolStripMenuItem
        '
        Me.ZerarTaxaServicoConta_ToolStripMenuItem.Image = My.Resources.Resources.Limpa
        Me.ZerarTaxaServicoConta_ToolStripMenuItem.Name = "ZerarTaxaServicoConta_ToolStripMenuItem"
        resources.ApplyResources(Me.ZerarTaxaServicoConta_ToolStripMenuItem, "ZerarTaxaServicoConta_ToolStripMenuItem")
        Me.ZerarTaxaServicoConta_ToolStripMenuItem.Tag = "10251"
        '
        'LimparLancamentosDeContasCorrente_ToolStripMenuItem
        '
        Me.LimparLancamentosDeContasCorrente_ToolStripMenuItem.Image = My.Resources.Resources.Limpa
        Me.LimparLancamentosDeContasCorrente_ToolStripMenuItem.Name = "LimparLancamentosDeContasCorrente_ToolStripMenuItem"
        resources.ApplyResources(Me.LimparLancamentosDeContasCorrente_ToolStripMenuItem, "LimparLancamentosDeContasCorrente_ToolStripMenuItem")
        Me.LimparLancamentosDeContasCorrente_ToolStripMenuItem.Tag = "10252"
        '
        'MigracaoDeVersao_ToolStripMenuItem
        '
        Me.MigracaoDeVersao_ToolStripMenuItem.Image = My.Resources.Resources.MigracaoDeVersao
        Me.MigracaoDeVersao_ToolStripMenuItem.Name = "MigracaoDeVersao_ToolStripMenuItem"
        resources.ApplyResources(Me.MigracaoDeVersao_ToolStripMenuItem, "MigracaoDeVersao_ToolStripMenuItem")
        Me.MigracaoDeVersao_ToolStripMenuItem.Tag = "10253"
        '
        'Utililarios_ToolStripMenuItem
        '
        Me.Utililarios_ToolStripMenuItem.Image = My.Resources.Resources.Utililarios
        Me.Utililarios_ToolStripMenuItem.Name = "Utililarios_ToolStripMenuItem"
        resources.ApplyResources(Me.Utililarios_ToolStripMenuItem, "Utililarios_ToolStripMenuItem")
        Me.Utililarios_ToolStripMenuItem.Tag = "10255"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        Me.ToolStripSeparator9.Tag = "-1"
        '
        'ItensDeCaixa_ToolStripMenuItem
        '
        Me.ItensDeCaixa_ToolStripMenuItem.Image = My.Resources.Resources.ItensDeCaixa
        Me.ItensDeCaixa_ToolStripMenuItem.Name = "ItensDeCaixa_ToolStripMenuItem"
        resources.ApplyResources(Me.ItensDeCaixa_ToolStripMenuItem, "ItensDeCaixa_ToolStripMenuItem")
        Me.ItensDeCaixa_ToolStripMenuItem.Tag = "10255"
        '
        'UnidadeMedidas_ToolStripMenuItem
        '
        Me.UnidadeMedidas_ToolStripMenuItem.Image = My.Resources.Resources.UnidadeMedidas
        Me.UnidadeMedidas_ToolStripMenuItem.Name = "UnidadeMedidas_ToolStripMenuItem"
        resources.ApplyResources(Me.UnidadeMedidas_ToolStripMenuItem, "UnidadeMedidas_ToolStripMenuItem")
        Me.UnidadeMedidas_ToolStripMenuItem.Tag = "10260"
        '
        'Computadores_ToolStripMenuItem
        '
        Me.Computadores_ToolStripMenuItem.Image = My.Resources.Resources.Computadores
        Me.Computadores_ToolStripMenuItem.Name = "Computadores_ToolStripMenuItem"
        resources.ApplyResources(Me.Computadores_ToolStripMenuItem, "Computadores_ToolStripMenuItem")
        Me.Computadores_ToolStripMenuItem.Tag = "10265"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'CadastroUsuarios_ToolStripMenuItem
        '
        Me.CadastroUsuarios_ToolStripMenuItem.Image = My.Resources.Resources.CadastroDeClientes
        Me.CadastroUsuarios_ToolStripMenuItem.Name = "CadastroUsuarios_ToolStripMenuItem"
        resources.ApplyResources(Me.CadastroUsuarios_ToolStripMenuItem, "CadastroUsuarios_ToolStripMenuItem")
        Me.CadastroUsuarios_ToolStripMenuItem.Tag = "10270"
        '
        'CadastroPapeis_ToolStripMenuItem
        '
        Me.CadastroPapeis_ToolStripMenuItem.Image = My.Resources.Resources.PedidosNoMonitor
        Me.CadastroPapeis_ToolStripMenuItem.Name = "CadastroPapeis_ToolStripMenuItem"
        resources.ApplyResources(Me.CadastroPapeis_ToolStripMenuItem, "CadastroPapeis_ToolStripMenuItem")
        Me.CadastroPapeis_ToolStripMenuItem.Tag = "10275"
        '
        'PermissoesMenu_ToolStripMenuItem
        '
        Me.PermissoesMenu_ToolStripMenuItem.Image = My.Resources.Resources.Permissoes
        Me.PermissoesMenu_ToolStripMenuItem.Name = "PermissoesMenu_ToolStripMenuItem"
        resources.ApplyResources(Me.PermissoesMenu_ToolStripMenuItem, "PermissoesMenu_ToolStripMenuItem")
        Me.PermissoesMenu_ToolStripMenuItem.Tag = "10280"
        '
        'PermissoesAtividades_ToolStripMenuItem
        '
        Me.PermissoesAtividades_ToolStripMenuItem.Image = My.Resources.Resources.Permissoes
        Me.PermissoesAtividades_ToolStripMenuItem.Name = "PermissoesAtividades_ToolStripMenuItem"
        resources.ApplyResources(Me.PermissoesAtividades_ToolStripMenuItem, "PermissoesAtividades_ToolStripMenuItem")
        Me.PermissoesAtividades_ToolStripMenuItem.Tag = "10285"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'DadosConexao_ToolStripMenuItem
        '
        Me.DadosConexao_ToolStripMenuItem.Image = My.Resources.Resources.DadosConexao
        Me.DadosConexao_ToolStripMenuItem.Name = "DadosConexao_ToolStripMenuItem"
        resources.ApplyResources(Me.DadosConexao_ToolStripMenuItem, "DadosConexao_ToolStripMenuItem")
        Me.DadosConexao_ToolStripMenuItem.Tag = "10298"
        '
        'RetiradaDeCaixa_ToolStripMenuItem
        '
        Me.RetiradaDeCaixa_ToolStripMenuItem.Image = My.Resources.Resources.Caixa
        Me.RetiradaDeCaixa_ToolStripMenuItem.Name = "RetiradaDeCaixa_ToolStripMenuItem"
        resources.ApplyResources(Me.RetiradaDeCaixa_ToolStripMenuItem, "RetiradaDeCaixa_ToolStripMenuItem")
        Me.RetiradaDeCaixa_ToolStripMenuItem.Tag = "10500"
        '
        'SuprimentoDeCaixa_ToolStripMenuItem
        '
        Me.SuprimentoDeCaixa_ToolStripMenuItem.Image = My.Resources.Resources.Caixa
        Me.SuprimentoDeCaixa_ToolStripMenuItem.Name = "SuprimentoDeCaixa_ToolStripMenuItem"
        resources.ApplyResources(Me.SuprimentoDeCaixa_ToolStripMenuItem, "SuprimentoDeCaixa_ToolStripMenuItem")
        Me.SuprimentoDeCaixa_ToolStripMenuItem.Tag = "10550"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Tag = "0"
        '
        'CopiaDeSegurança_ToolStripMenuItem
        '
        Me.CopiaDeSegurança_ToolStripMenuItem.Image = My.Resources.Resources.Backup
        Me.CopiaDeSegurança_ToolStripMenuItem.Name = "CopiaDeSegurança_ToolStripMenuItem"
        resources.ApplyResources(Me.CopiaDeSegurança_ToolStripMenuItem, "CopiaDeSegurança_ToolStripMenuItem")
        Me.CopiaDeSegurança_ToolStripMenuItem.Tag = "10700"
        '
        'ReparaBancoDeDados_ToolStripMenuItem
        '
        Me.ReparaBancoDeDados_ToolStripMenuItem.Image = My.Resources.Resources.ReparaBancoDeDados
        Me.ReparaBancoDeDados_ToolStripMenuItem.Name = "ReparaBancoDeDados_ToolStripMenuItem"
        resources.ApplyResources(Me.ReparaBancoDeDados_ToolStripMenuItem, "ReparaBancoDeDados_ToolStripMenuItem")
        Me.ReparaBancoDeDados_ToolStripMenuItem.Tag = "10750"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        Me.ToolStripSeparator5.Tag = "0"
        '
        'TrocaUsuario_ToolStripMenuItem
        '
        Me.TrocaUsuario_ToolStripMenuItem.Image = My.Resources.Resources.Logoff
        Me.TrocaUsuario_ToolStripMenuItem.Name = "TrocaUsuario_ToolStripMenuItem"
        resources.ApplyResources(Me.TrocaUsuario_ToolStripMenuItem, "TrocaUsuario_ToolStripMenuItem")
        Me.TrocaUsuario_ToolStripMenuItem.Tag = "10800"
        '
        'AlteraSenha_ToolStripMenuItem
        '
        Me.AlteraSenha_ToolStripMenuItem.Image = My.Resources.Resources.AlteraSenha
        Me.AlteraSenha_ToolStripMenuItem.Name = "AlteraSenha_ToolStripMenuItem"
        resources.ApplyResources(Me.AlteraSenha_ToolStripMenuItem, "AlteraSenha_ToolStripMenuItem")
        Me.AlteraSenha_ToolStripMenuItem.Tag = "10850"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        Me.ToolStripSeparator11.Tag = "0"
        '
        'Sair_ToolStripMenuItem
        '
        Me.Sair_ToolStripMenuItem.Image = My.Resources.Resources.Sair
        Me.Sair_ToolStripMenuItem.Name = "Sair_ToolStripMenuItem"
        resources.ApplyResources(Me.Sair_ToolStripMenuItem, "Sair_ToolStripMenuItem")
        Me.Sair_ToolStripMenuItem.Tag = "10900"
        '
        'Cadastros_ToolStripMenuItem
        '
        Me.Cadastros_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CadastroContas_ToolStripMenuItem, Me.CadastroProdutos_ToolStripMenuItem, Me.CadastroGarcons_ToolStripMenuItem, Me.CadastroLocais_ToolStripMenuItem, Me.CadastroGrupos_ToolStripMenuItem, Me.CadastroObsPedidos_ToolStripMenuItem})
        resources.ApplyResources(Me.Cadastros_ToolStripMenuItem, "Cadastros_ToolStripMenuItem")
        Me.Cadastros_ToolStripMenuItem.Name = "Cadastros_ToolStripMenuItem"
        Me.Cadastros_ToolStripMenuItem.Tag = "20000"
        '
        'CadastroContas_ToolStripMenuItem
        '
        Me.CadastroContas_ToolStripMenuItem.Image = My.Resources.Resources.Contas
        Me.CadastroContas_ToolStripMenuItem.Name = "CadastroContas_ToolStripMenuItem"
        resources.ApplyResources(Me.CadastroContas_ToolStripMenuItem, "CadastroContas_ToolStripMenuItem")
        Me.CadastroContas_ToolStripMenuItem.Tag = "20100"
        '
        'CadastroProdutos_ToolStripMenuItem
        '
        Me.CadastroProdutos_ToolStripMenuItem.Image = My.Resources.Resources.Produtos
        Me.CadastroProdutos_ToolStripMenuItem.Name = "CadastroProdutos_ToolStripMenuItem"
        resources.ApplyResources(Me.CadastroProdutos_ToolStripMenuItem, "CadastroProdutos_ToolStripMenuItem")
        Me.CadastroProdutos_ToolStripMenuItem.Tag = "20200"
        '
        'CadastroGarcons_ToolStripMenuItem
        '
        Me.CadastroGarcons_ToolStripMenuItem.Image = My.Resources.Resources.Garcom
        Me.CadastroGarcons_ToolStripMenuItem.Name = "CadastroGarcons_ToolStripMenuItem"
        resources.ApplyResources(Me.CadastroGarcons_ToolStripMenuItem, "CadastroGarcons_ToolStripMenuItem")
        Me.CadastroGarcons_ToolStripMenuItem.Tag = "20300"
        '
        'CadastroLocais_ToolStripMenuItem
        '
        Me.CadastroLocais_ToolStripMenuItem.Image = My.Resources.Resources.CadastroLocais
        Me.CadastroLocais_ToolStripMenuItem.Name = "CadastroLocais_ToolStripMenuItem"
        resources.ApplyResources(Me.CadastroLocais_ToolStripMenuItem, "CadastroLocais_ToolStripMenuItem")
        Me.CadastroLocais_ToolStripMenuItem.Tag = "20400"
        '
        'CadastroGrupos_ToolStripMenuItem
        '
        Me.CadastroGrupos_ToolStripMenuItem.Image = My.Resources.Resources.CadastroGrupos
        Me.CadastroGrupos_ToolStripMenuItem.Name = "CadastroGrupos_ToolStripMenuItem"
        resources.ApplyResources(Me.CadastroGrupos_ToolStripMenuItem, "CadastroGrupos_ToolStripMenuItem")
        Me.CadastroGrupos_ToolStripMenuItem.Tag = "20500"
        '
        'CadastroObsPedidos_ToolStripMenuItem
        '
        Me.CadastroObsPedidos_ToolStripMenuItem.Image = My.Resources.Resources.CadastroObsPedidos
        Me.CadastroObsPedidos_ToolStripMenuItem.Name = "CadastroObsPedidos_ToolStripMenuItem"
        resources.ApplyResources(Me.CadastroObsPedidos_ToolStripMenuItem, "CadastroObsPedidos_ToolStripMenuItem")
        Me.CadastroObsPedidos_ToolStripMenuItem.Tag = "20600"
        '
        'Comanda_ToolStripMenuItem
        '
        Me.Comanda_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComandaGarcomContas_ToolStripMenuItem, Me.SelecaoGarcomFoto_ToolStripMenuItem, Me.SelecaoNumGarcomConta_ToolStripMenuItem, Me.SelecaoGarcomCodigo_ToolStripMenuItem, Me.ComandaContas_ToolStripMenuItem, Me.ComandaGarcomClientesCC_ToolStripMenuItem, Me.ComandaClienteCC_ToolStripMenuItem, Me.QuadroClientesEntregaEmDomicilio_ToolStripMenuItem, Me.ToolStripSeparator6, Me.TransfereItem_ToolStripMenuItem, Me.TransfereConta_ToolStripMenuItem, Me.ToolStripSeparator20, Me.QuadroContasDesativadas_ToolStripMenuItem})
        resources.ApplyResources(Me.Comanda_ToolStripMenuItem, "Comanda_ToolStripMenuItem")
        Me.Comanda_ToolStripMenuItem.Name = "Comanda_ToolStripMenuItem"
        Me.Comanda_ToolStripMenuItem.Tag = "30000"
        '
        'ComandaGarcomContas_ToolStripMenuItem
        '
        Me.ComandaGarcomContas_ToolStripMenuItem.Image = My.Resources.Resources.ComandaGarcom
        Me.ComandaGarcomContas_ToolStripMenuItem.Name = "ComandaGarcomContas_ToolStripMenuItem"
        resources.ApplyResources(Me.ComandaGarcomContas_ToolStripMenuItem, "ComandaGarcomContas_ToolStripMenuItem")
        Me.ComandaGarcomContas_ToolStripMenuItem.Tag = "30100"
        '
        'SelecaoGarcomFoto_ToolStripMenuItem
        '
        Me.SelecaoGarcomFoto_ToolStripMenuItem.Image = My.Resources.Resources.Garcom
        Me.SelecaoGarcomFoto_ToolStripMenuItem.Name = "SelecaoGarcomFoto_ToolStripMenuItem"
        resources.ApplyResources(Me.SelecaoGarcomFoto_ToolStripMenuItem, "SelecaoGarcomFoto_ToolStripMenuItem")
        Me.SelecaoGarcomFoto_ToolStripMenuItem.Tag = "30150"
        '
        'SelecaoNumGarcomConta_ToolStripMenuItem
        '
        Me.SelecaoNumGarcomConta_ToolStripMenuItem.Image = My.Resources.Resources.ComandaGarcom
        Me.SelecaoNumGarcomConta_ToolStripMenuItem.Name = "SelecaoNumGarcomConta_ToolStripMenuItem"
        resources.ApplyResources(Me.SelecaoNumGarcomConta_ToolStripMenuItem, "SelecaoNumGarcomConta_ToolStripMenuItem")
        Me.SelecaoNumGarcomConta_ToolStripMenuItem.Tag = "30200"
        '
        'SelecaoGarcomCodigo_ToolStripMenuItem
        '
        Me.SelecaoGarcomCodigo_ToolStripMenuItem.Image = My.Resources.Resources.Garcom
        Me.SelecaoGarcomCodigo_ToolStripMenuItem.Name = "SelecaoGarcomCodigo_ToolStripMenuItem"
        resources.ApplyResources(Me.SelecaoGarcomCodigo_ToolStripMenuItem, "SelecaoGarcomCodigo_ToolStripMenuItem")
        Me.SelecaoGarcomCodigo_ToolStripMenuItem.Tag = "30250"
        '
        'ComandaContas_ToolStripMenuItem
        '
        Me.ComandaContas_ToolStripMenuItem.Image = My.Resources.Resources.Contas
        Me.ComandaContas_ToolStripMenuItem.Name = "ComandaContas_ToolStripMenuItem"
        resources.ApplyResources(Me.ComandaContas_ToolStripMenuItem, "ComandaContas_ToolStripMenuItem")
        Me.ComandaContas_ToolStripMenuItem.Tag = "30300"
        '
        'ComandaGarcomClientesCC_ToolStripMenuItem
        '
        Me.ComandaGarcomClientesCC_ToolStripMenuItem.Image = My.Resources.Resources.CadastroDeClientes
        Me.ComandaGarcomClientesCC_ToolStripMenuItem.Name = "ComandaGarcomClientesCC_ToolStripMenuItem"
        resources.ApplyResources(Me.ComandaGarcomClientesCC_ToolStripMenuItem, "ComandaGarcomClientesCC_ToolStripMenuItem")
        Me.ComandaGarcomClientesCC_ToolStripMenuItem.Tag = "30350"
        '
        'ComandaClienteCC_ToolStripMenuItem
        '
        Me.ComandaClienteCC_ToolStripMenuItem.Image = My.Resources.Resources.CadastroDeClientes
        Me.ComandaClienteCC_ToolStripMenuItem.Name = "ComandaClienteCC_ToolStripMenuItem"
        resources.ApplyResources(Me.ComandaClienteCC_ToolStripMenuItem, "ComandaClienteCC_ToolStripMenuItem")
        Me.ComandaClienteCC_ToolStripMenuItem.Tag = "30400"
        '
        'QuadroClientesEntregaEmDomicilio_ToolStripMenuItem
        '
        Me.QuadroClientesEntregaEmDomicilio_ToolStripMenuItem.Image = My.Resources.Resources.CadastroDeClientes
        Me.QuadroClientesEntregaEmDomicilio_ToolStripMenuItem.Name = "QuadroClientesEntregaEmDomicilio_ToolStripMenuItem"
        resources.ApplyResources(Me.QuadroClientesEntregaEmDomicilio_ToolStripMenuItem, "QuadroClientesEntregaEmDomicilio_ToolStripMenuItem")
        Me.QuadroClientesEntregaEmDomicilio_ToolStripMenuItem.Tag = "30450"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Tag = "0"
        '
        'TransfereItem_ToolStripMenuItem
        '
        Me.TransfereItem_ToolStripMenuItem.Image = My.Resources.Resources.TransfereItem
        Me.TransfereItem_ToolStripMenuItem.Name = "TransfereItem_ToolStripMenuItem"
        resources.ApplyResources(Me.TransfereItem_ToolStripMenuItem, "TransfereItem_ToolStripMenuItem")
        Me.TransfereItem_ToolStripMenuItem.Tag = "30700"
        '
        'TransfereConta_ToolStripMenuItem
        '
        Me.TransfereConta_ToolStripMenuItem.Image = My.Resources.Resources.TransfereConta
        resources.ApplyResources(Me.TransfereConta_ToolStripMenuItem, "TransfereConta_ToolStripMenuItem")
        Me.TransfereConta_ToolStripMenuItem.Name = "TransfereConta_ToolStripMenuItem"
        Me.TransfereConta_ToolStripMenuItem.Tag = "30750"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        resources.ApplyResources(Me.ToolStripSeparator20, "ToolStripSeparator20")
        '
        'QuadroContasDesativadas_ToolStripMenuItem
        '
        Me.QuadroContasDesativadas_ToolStripMenuItem.Image = My.Resources.Resources.ContaDesativada
        Me.QuadroContasDesativadas_ToolStripMenuItem.Name = "QuadroContasDesativadas_ToolStripMenuItem"
        resources.ApplyResources(Me.QuadroContasDesativadas_ToolStripMenuItem, "QuadroContasDesativadas_ToolStripMenuItem")
        '
        'Relatorios_ToolStripMenuItem
        '
        Me.Relatorios_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoMonitor_ToolStripMenuItem, Me.Relatorio_AcumuladoNoCaixa_ToolStripMenuItem, Me.Relatorio_FaturamentoDiario_ToolStripMenuItem, Me.Relatorio_FaturamentoMensal_ToolStripMenuItem, Me.Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem, Me.Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem, Me.Relatorio_ResumoDiarioPorConta_ToolStripMenuItem, Me.Relatorio_ResumoMensalPorConta_ToolStripMenuItem, Me.Relatorio_TotaisDasContas_ToolStripMenuItem, Me.ResumoTaxaEntrega_ToolStripMenuItem, Me.Relatorio_ResumoDosImpostos_ToolStripMenuItem, Me.EmissaoCupomDaConta_ToolStripMenuItem, Me.ToolStripSeparator10, Me.Relatorio_ResumoProdutosVendidos_ToolStripMenuItem, Me.Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem, Me.RelatorioFaturamentoDiaADia_ToolStripMenuItem, Me.RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem})
        resources.ApplyResources(Me.Relatorios_ToolStripMenuItem, "Relatorios_ToolStripMenuItem")
        Me.Relatorios_ToolStripMenuItem.Name = "Relatorios_ToolStripMenuItem"
        Me.Relatorios_ToolStripMenuItem.Tag = "40000"
        '
        'NoMonitor_ToolStripMenuItem
        '
        Me.NoMonitor_ToolStripMenuItem.Checked = True
        Me.NoMonitor_ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NoMonitor_ToolStripMenuItem.Name = "NoMonitor_ToolStripMenuItem"
        resources.ApplyResources(Me.NoMonitor_ToolStripMenuItem, "NoMonitor_ToolStripMenuItem")
        Me.NoMonitor_ToolStripMenuItem.Tag = "0"
        '
        'Relatorio_AcumuladoNoCaixa_ToolStripMenuItem
        '
        Me.Relatorio_AcumuladoNoCaixa_ToolStripMenuItem.Image = My.Resources.Resources.Relatorio_Cupom
        Me.Relatorio_AcumuladoNoCaixa_ToolStripMenuItem.Name = "Relatorio_AcumuladoNoCaixa_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_AcumuladoNoCaixa_ToolStripMenuItem, "Relatorio_AcumuladoNoCaixa_ToolStripMenuItem")
        Me.Relatorio_AcumuladoNoCaixa_ToolStripMenuItem.Tag = "40100"
        '
        'Relatorio_FaturamentoDiario_ToolStripMenuItem
        '
        Me.Relatorio_FaturamentoDiario_ToolStripMenuItem.Image = My.Resources.Resources.Relatorio_Cupom
        Me.Relatorio_FaturamentoDiario_ToolStripMenuItem.Name = "Relatorio_FaturamentoDiario_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_FaturamentoDiario_ToolStripMenuItem, "Relatorio_FaturamentoDiario_ToolStripMenuItem")
        Me.Relatorio_FaturamentoDiario_ToolStripMenuItem.Tag = "40150"
        '
        'Relatorio_FaturamentoMensal_ToolStripMenuItem
        '
        Me.Relatorio_FaturamentoMensal_ToolStripMenuItem.Image = My.Resources.Resources.Relatorio_Cupom
        Me.Relatorio_FaturamentoMensal_ToolStripMenuItem.Name = "Relatorio_FaturamentoMensal_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_FaturamentoMensal_ToolStripMenuItem, "Relatorio_FaturamentoMensal_ToolStripMenuItem")
        Me.Relatorio_FaturamentoMensal_ToolStripMenuItem.Tag = "40200"
        '
        'Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem
        '
        Me.Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem.Image = My.Resources.Resources.Relatorio_Cupom
        Me.Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem.Name = "Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem, "Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem")
        Me.Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem.Tag = "40250"
        '
        'Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem
        '
        Me.Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem.Image = My.Resources.Resources.Relatorio_Cupom
        Me.Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem.Name = "Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem, "Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem")
        Me.Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem.Tag = "40300"
        '
        'Relatorio_ResumoDiarioPorConta_ToolStripMenuItem
        '
        Me.Relatorio_ResumoDiarioPorConta_ToolStripMenuItem.Image = My.Resources.Resources.Relatorio_Cupom
        Me.Relatorio_ResumoDiarioPorConta_ToolStripMenuItem.Name = "Relatorio_ResumoDiarioPorConta_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_ResumoDiarioPorConta_ToolStripMenuItem, "Relatorio_ResumoDiarioPorConta_ToolStripMenuItem")
        Me.Relatorio_ResumoDiarioPorConta_ToolStripMenuItem.Tag = "40350"
        '
        'Relatorio_ResumoMensalPorConta_ToolStripMenuItem
        '
        Me.Relatorio_ResumoMensalPorConta_ToolStripMenuItem.Image = My.Resources.Resources.Relatorio_Cupom
        Me.Relatorio_ResumoMensalPorConta_ToolStripMenuItem.Name = "Relatorio_ResumoMensalPorConta_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_ResumoMensalPorConta_ToolStripMenuItem, "Relatorio_ResumoMensalPorConta_ToolStripMenuItem")
        Me.Relatorio_ResumoMensalPorConta_ToolStripMenuItem.Tag = "40400"
        '
        'Relatorio_TotaisDasContas_ToolStripMenuItem
        '
        Me.Relatorio_TotaisDasContas_ToolStripMenuItem.Image = My.Resources.Resources.Relatorio_Cupom
        Me.Relatorio_TotaisDasContas_ToolStripMenuItem.Name = "Relatorio_TotaisDasContas_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_TotaisDasContas_ToolStripMenuItem, "Relatorio_TotaisDasContas_ToolStripMenuItem")
        Me.Relatorio_TotaisDasContas_ToolStripMenuItem.Tag = "40450"
        '
        'ResumoTaxaEntrega_ToolStripMenuItem
        '
        Me.ResumoTaxaEntrega_ToolStripMenuItem.Image = My.Resources.Resources.Relatorio_Cupom
        Me.ResumoTaxaEntrega_ToolStripMenuItem.Name = "ResumoTaxaEntrega_ToolStripMenuItem"
        resources.ApplyResources(Me.ResumoTaxaEntrega_ToolStripMenuItem, "ResumoTaxaEntrega_ToolStripMenuItem")
        Me.ResumoTaxaEntrega_ToolStripMenuItem.Tag = "40500"
        '
        'Relatorio_ResumoDosImpostos_ToolStripMenuItem
        '
        Me.Relatorio_ResumoDosImpostos_ToolStripMenuItem.Image = My.Resources.Resources.Relatorio_Cupom
        Me.Relatorio_ResumoDosImpostos_ToolStripMenuItem.Name = "Relatorio_ResumoDosImpostos_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_ResumoDosImpostos_ToolStripMenuItem, "Relatorio_ResumoDosImpostos_ToolStripMenuItem")
        Me.Relatorio_ResumoDosImpostos_ToolStripMenuItem.Tag = "40550"
        '
        'EmissaoCupomDaConta_ToolStripMenuItem
        '
        Me.EmissaoCupomDaConta_ToolStripMenuItem.Image = My.Resources.Resources.Print1
        Me.EmissaoCupomDaConta_ToolStripMenuItem.Name = "EmissaoCupomDaConta_ToolStripMenuItem"
        resources.ApplyResources(Me.EmissaoCupomDaConta_ToolStripMenuItem, "EmissaoCupomDaConta_ToolStripMenuItem")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'Relatorio_ResumoProdutosVendidos_ToolStripMenuItem
        '
        Me.Relatorio_ResumoProdutosVendidos_ToolStripMenuItem.Image = My.Resources.Resources.Print2
        Me.Relatorio_ResumoProdutosVendidos_ToolStripMenuItem.Name = "Relatorio_ResumoProdutosVendidos_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_ResumoProdutosVendidos_ToolStripMenuItem, "Relatorio_ResumoProdutosVendidos_ToolStripMenuItem")
        Me.Relatorio_ResumoProdutosVendidos_ToolStripMenuItem.Tag = "40600"
        '
        'Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem
        '
        Me.Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem.Image = My.Resources.Resources.Print2
        Me.Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem.Name = "Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem, "Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem")
        Me.Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem.Tag = "40600"
        '
        'RelatorioFaturamentoDiaADia_ToolStripMenuItem
        '
        Me.RelatorioFaturamentoDiaADia_ToolStripMenuItem.Image = My.Resources.Resources.Print2
        Me.RelatorioFaturamentoDiaADia_ToolStripMenuItem.Name = "RelatorioFaturamentoDiaADia_ToolStripMenuItem"
        resources.ApplyResources(Me.RelatorioFaturamentoDiaADia_ToolStripMenuItem, "RelatorioFaturamentoDiaADia_ToolStripMenuItem")
        Me.RelatorioFaturamentoDiaADia_ToolStripMenuItem.Tag = "40650"
        '
        'RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem
        '
        Me.RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem.Image = My.Resources.Resources.Print2
        Me.RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem.Name = "RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem"
        resources.ApplyResources(Me.RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem, "RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem")
        Me.RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem.Tag = "40700"
        '
        'ContaCorrente_ToolStripMenuItem
        '
        Me.ContaCorrente_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CadastroDeClientes_ToolStripMenuItem, Me.ManutencaoContaCorrente_ToolStripMenuItem, Me.ToolStripSeparator7, Me.ExtratoContaCorrente_ToolStripMenuItem, Me.RelatorioSaldoCC_ToolStripMenuItem, Me.ToolStripSeparator18})
        resources.ApplyResources(Me.ContaCorrente_ToolStripMenuItem, "ContaCorrente_ToolStripMenuItem")
        Me.ContaCorrente_ToolStripMenuItem.Name = "ContaCorrente_ToolStripMenuItem"
        Me.ContaCorrente_ToolStripMenuItem.Tag = "50000"
        '
        'CadastroDeClientes_ToolStripMenuItem
        '
        Me.CadastroDeClientes_ToolStripMenuItem.Image = My.Resources.Resources.CadastroDeClientes
        Me.CadastroDeClientes_ToolStripMenuItem.Name = "CadastroDeClientes_ToolStripMenuItem"
        resources.ApplyResources(Me.CadastroDeClientes_ToolStripMenuItem, "CadastroDeClientes_ToolStripMenuItem")
        Me.CadastroDeClientes_ToolStripMenuItem.Tag = "50100"
        '
        'ManutencaoContaCorrente_ToolStripMenuItem
        '
        Me.ManutencaoContaCorrente_ToolStripMenuItem.Image = My.Resources.Resources.ContaCorrente
        Me.ManutencaoContaCorrente_ToolStripMenuItem.Name = "ManutencaoContaCorrente_ToolStripMenuItem"
        resources.ApplyResources(Me.ManutencaoContaCorrente_ToolStripMenuItem, "ManutencaoContaCorrente_ToolStripMenuItem")
        Me.ManutencaoContaCorrente_ToolStripMenuItem.Tag = "50200"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ExtratoContaCorrente_ToolStripMenuItem
        '
        Me.ExtratoContaCorrente_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AtualizaSaldoContaCorrente1_ToolStripMenuItem})
        Me.ExtratoContaCorrente_ToolStripMenuItem.Image = My.Resources.Resources.Print2
        Me.ExtratoContaCorrente_ToolStripMenuItem.Name = "ExtratoContaCorrente_ToolStripMenuItem"
        resources.ApplyResources(Me.ExtratoContaCorrente_ToolStripMenuItem, "ExtratoContaCorrente_ToolStripMenuItem")
        Me.ExtratoContaCorrente_ToolStripMenuItem.Tag = "50300"
        '
        'AtualizaSaldoContaCorrente1_ToolStripMenuItem
        '
        Me.AtualizaSaldoContaCorrente1_ToolStripMenuItem.Image = My.Resources.Resources.Processamentos
        Me.AtualizaSaldoContaCorrente1_ToolStripMenuItem.Name = "AtualizaSaldoContaCorrente1_ToolStripMenuItem"
        resources.ApplyResources(Me.AtualizaSaldoContaCorrente1_ToolStripMenuItem, "AtualizaSaldoContaCorrente1_ToolStripMenuItem")
        '
        'RelatorioSaldoCC_ToolStripMenuItem
        '
        Me.RelatorioSaldoCC_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AtualizaSaldoContasCorrente2_ToolStripMenuItem})
        Me.RelatorioSaldoCC_ToolStripMenuItem.Image = My.Resources.Resources.Print2
        Me.RelatorioSaldoCC_ToolStripMenuItem.Name = "RelatorioSaldoCC_ToolStripMenuItem"
        resources.ApplyResources(Me.RelatorioSaldoCC_ToolStripMenuItem, "RelatorioSaldoCC_ToolStripMenuItem")
        Me.RelatorioSaldoCC_ToolStripMenuItem.Tag = "50600"
        '
        'AtualizaSaldoContasCorrente2_ToolStripMenuItem
        '
        Me.AtualizaSaldoContasCorrente2_ToolStripMenuItem.Image = My.Resources.Resources.Processamentos
        Me.AtualizaSaldoContasCorrente2_ToolStripMenuItem.Name = "AtualizaSaldoContasCorrente2_ToolStripMenuItem"
        resources.ApplyResources(Me.AtualizaSaldoContasCorrente2_ToolStripMenuItem, "AtualizaSaldoContasCorrente2_ToolStripMenuItem")
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        '
        'Estoque_ToolStripMenuItem
        '
        Me.Estoque_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LancamentosDeEntrada_ToolStripMenuItem, Me.ManutencaoDosSaldosEstoque_ToolStripMenuItem, Me.ToolStripSeparator16, Me.Relatorio_Inventario_ToolStripMenuItem, Me.RelatorioQuantidadeAComprar_ToolStripMenuItem})
        resources.ApplyResources(Me.Estoque_ToolStripMenuItem, "Estoque_ToolStripMenuItem")
        Me.Estoque_ToolStripMenuItem.Name = "Estoque_ToolStripMenuItem"
        Me.Estoque_ToolStripMenuItem.Tag = "60000"
        '
        'LancamentosDeEntrada_ToolStripMenuItem
        '
        Me.LancamentosDeEntrada_ToolStripMenuItem.Image = My.Resources.Resources.LancamentosDeEntrada
        Me.LancamentosDeEntrada_ToolStripMenuItem.Name = "LancamentosDeEntrada_ToolStripMenuItem"
        resources.ApplyResources(Me.LancamentosDeEntrada_ToolStripMenuItem, "LancamentosDeEntrada_ToolStripMenuItem")
        Me.LancamentosDeEntrada_ToolStripMenuItem.Tag = "60100"
        '
        'ManutencaoDosSaldosEstoque_ToolStripMenuItem
        '
        Me.ManutencaoDosSaldosEstoque_ToolStripMenuItem.Image = My.Resources.Resources.Limpa
        Me.ManutencaoDosSaldosEstoque_ToolStripMenuItem.Name = "ManutencaoDosSaldosEstoque_ToolStripMenuItem"
        resources.ApplyResources(Me.ManutencaoDosSaldosEstoque_ToolStripMenuItem, "ManutencaoDosSaldosEstoque_ToolStripMenuItem")
        Me.ManutencaoDosSaldosEstoque_ToolStripMenuItem.Tag = "60200"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'Relatorio_Inventario_ToolStripMenuItem
        '
        Me.Relatorio_Inventario_ToolStripMenuItem.Image = My.Resources.Resources.Print2
        Me.Relatorio_Inventario_ToolStripMenuItem.Name = "Relatorio_Inventario_ToolStripMenuItem"
        resources.ApplyResources(Me.Relatorio_Inventario_ToolStripMenuItem, "Relatorio_Inventario_ToolStripMenuItem")
        Me.Relatorio_Inventario_ToolStripMenuItem.Tag = "60300"
        '
        'RelatorioQuantidadeAComprar_ToolStripMenuItem
        '
        Me.RelatorioQuantidadeAComprar_ToolStripMenuItem.Image = My.Resources.Resources.Print2
        Me.RelatorioQuantidadeAComprar_ToolStripMenuItem.Name = "RelatorioQuantidadeAComprar_ToolStripMenuItem"
        resources.ApplyResources(Me.RelatorioQuantidadeAComprar_ToolStripMenuItem, "RelatorioQuantidadeAComprar_ToolStripMenuItem")
        Me.RelatorioQuantidadeAComprar_ToolStripMenuItem.Tag = "60400"
        '
        'Ferramentas_ToolStripMenuItem
        '
        Me.Ferramentas_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBar_ToolStripMenuItem, Me.StatusBar_ToolStripMenuItem})
        resources.ApplyResources(Me.Ferramentas_ToolStripMenuItem, "Ferramentas_ToolStripMenuItem")
        Me.Ferramentas_ToolStripMenuItem.Name = "Ferramentas_ToolStripMenuItem"
        Me.Ferramentas_ToolStripMenuItem.Tag = "70000"
        '
        'ToolBar_ToolStripMenuItem
        '
        Me.ToolBar_ToolStripMenuItem.Checked = True
        Me.ToolBar_ToolStripMenuItem.CheckOnClick = True
        Me.ToolBar_ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBar_ToolStripMenuItem.Name = "ToolBar_ToolStripMenuItem"
        resources.ApplyResources(Me.ToolBar_ToolStripMenuItem, "ToolBar_ToolStripMenuItem")
        Me.ToolBar_ToolStripMenuItem.Tag = "70100"
        '
        'StatusBar_ToolStripMenuItem
        '
        Me.StatusBar_ToolStripMenuItem.Checked = True
        Me.StatusBar_ToolStripMenuItem.CheckOnClick = True
        Me.StatusBar_ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBar_ToolStripMenuItem.Name = "StatusBar_ToolStripMenuItem"
        resources.ApplyResources(Me.StatusBar_ToolStripMenuItem, "StatusBar_ToolStripMenuItem")
        Me.StatusBar_ToolStripMenuItem.Tag = "70200"
        '
        'Ajuda_ToolStripMenuItem
        '
        Me.Ajuda_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Conteudo_ToolStripMenuItem, Me.BuscaAjuda_ToolStripMenuItem, Me.IndiceAjuda_ToolStripMenuItem, Me.IdiomaToolStripMenuItem, Me.ToolStripSeparator8, Me.Registro_ToolStripMenuItem, Me.Atualizacao_ToolStripMenuItem, Me.ToolStripSeparator12, Me.SobreAplicativo_ToolStripMenuItem})
        resources.ApplyResources(Me.Ajuda_ToolStripMenuItem, "Ajuda_ToolStripMenuItem")
        Me.Ajuda_ToolStripMenuItem.Name = "Ajuda_ToolStripMenuItem"
        Me.Ajuda_ToolStripMenuItem.Tag = "90000"
        '
        'Conteudo_ToolStripMenuItem
        '
        Me.Conteudo_ToolStripMenuItem.Image = My.Resources.Resources.Conteudo
        resources.ApplyResources(Me.Conteudo_ToolStripMenuItem, "Conteudo_ToolStripMenuItem")
        Me.Conteudo_ToolStripMenuItem.Name = "Conteudo_ToolStripMenuItem"
        Me.Conteudo_ToolStripMenuItem.Tag = "90100"
        '
        'BuscaAjuda_ToolStripMenuItem
        '
        Me.BuscaAjuda_ToolStripMenuItem.Image = My.Resources.Resources.BuscaAjuda
        resources.ApplyResources(Me.BuscaAjuda_ToolStripMenuItem, "BuscaAjuda_ToolStripMenuItem")
        Me.BuscaAjuda_ToolStripMenuItem.Name = "BuscaAjuda_ToolStripMenuItem"
        Me.BuscaAjuda_ToolStripMenuItem.Tag = "90200"
        '
        'IndiceAjuda_ToolStripMenuItem
        '
        Me.IndiceAjuda_ToolStripMenuItem.Image = My.Resources.Resources.BuscaAjuda
        resources.ApplyResources(Me.IndiceAjuda_ToolStripMenuItem, "IndiceAjuda_ToolStripMenuItem")
        Me.IndiceAjuda_ToolStripMenuItem.Name = "IndiceAjuda_ToolStripMenuItem"
        Me.IndiceAjuda_ToolStripMenuItem.Tag = "90300"
        '
        'IdiomaToolStripMenuItem
        '
        Me.IdiomaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Portugues_ToolStripMenuItem, Me.Espanhol_ToolStripMenuItem, Me.Ingles_ToolStripMenuItem, Me.Ingles_US_ToolStripMenuItem})
        Me.IdiomaToolStripMenuItem.Image = My.Resources.Resources.Idioma
        Me.IdiomaToolStripMenuItem.Name = "IdiomaToolStripMenuItem"
        resources.ApplyResources(Me.IdiomaToolStripMenuItem, "IdiomaToolStripMenuItem")
        Me.IdiomaToolStripMenuItem.Tag = "90350"
        '
        'Portugues_ToolStripMenuItem
        '
        Me.Portugues_ToolStripMenuItem.Checked = True
        Me.Portugues_ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Portugues_ToolStripMenuItem.Name = "Portugues_ToolStripMenuItem"
        resources.ApplyResources(Me.Portugues_ToolStripMenuItem, "Portugues_ToolStripMenuItem")
        Me.Portugues_ToolStripMenuItem.Tag = "90352"
        '
        'Espanhol_ToolStripMenuItem
        '
        Me.Espanhol_ToolStripMenuItem.Name = "Espanhol_ToolStripMenuItem"
        resources.ApplyResources(Me.Espanhol_ToolStripMenuItem, "Espanhol_ToolStripMenuItem")
        Me.Espanhol_ToolStripMenuItem.Tag = "90354"
        '
        'Ingles_ToolStripMenuItem
        '
        Me.Ingles_ToolStripMenuItem.Name = "Ingles_ToolStripMenuItem"
        resources.ApplyResources(Me.Ingles_ToolStripMenuItem, "Ingles_ToolStripMenuItem")
        Me.Ingles_ToolStripMenuItem.Tag = "90356"
        '
        'Ingles_US_ToolStripMenuItem
        '
        Me.Ingles_US_ToolStripMenuItem.Name = "Ingles_US_ToolStripMenuItem"
        resources.ApplyResources(Me.Ingles_US_ToolStripMenuItem, "Ingles_US_ToolStripMenuItem")
        Me.Ingles_US_ToolStripMenuItem.Tag = "90358"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        Me.ToolStripSeparator8.Tag = "0"
        '
        'Registro_ToolStripMenuItem
        '
        Me.Registro_ToolStripMenuItem.Image = My.Resources.Resources.Registro
        Me.Registro_ToolStripMenuItem.Name = "Registro_ToolStripMenuItem"
        resources.ApplyResources(Me.Registro_ToolStripMenuItem, "Registro_ToolStripMenuItem")
        Me.Registro_ToolStripMenuItem.Tag = "90400"
        '
        'Atualizacao_ToolStripMenuItem
        '
        Me.Atualizacao_ToolStripMenuItem.Image = My.Resources.Resources.Atualizacao
        Me.Atualizacao_ToolStripMenuItem.Name = "Atualizacao_ToolStripMenuItem"
        resources.ApplyResources(Me.Atualizacao_ToolStripMenuItem, "Atualizacao_ToolStripMenuItem")
        Me.Atualizacao_ToolStripMenuItem.Tag = "90500"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'SobreAplicativo_ToolStripMenuItem
        '
        Me.SobreAplicativo_ToolStripMenuItem.Image = My.Resources.Resources.SobreAplicativo
        Me.SobreAplicativo_ToolStripMenuItem.Name = "SobreAplicativo_ToolStripMenuItem"
        resources.ApplyResources(Me.SobreAplicativo_ToolStripMenuItem, "SobreAplicativo_ToolStripMenuItem")
        Me.SobreAplicativo_ToolStripMenuItem.Tag = "90900"
        '
        'Separador1_ToolStripMenuItem
        '
        Me.Separador1_ToolStripMenuItem.Name = "Separador1_ToolStripMenuItem"
        resources.ApplyResources(Me.Separador1_ToolStripMenuItem, "Separador1_ToolStripMenuItem")
        '
        'InterfaceAndroid_ToolStripMenuItem
        '
        Me.InterfaceAndroid_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComunicaçãoAndroid_ToolStripMenuItem, Me.PedidosNoMonitor_ToolStripMenuItem, Me.CadastrodeDispositivos_ToolStripMenuItem, Me.ToolStripSeparator19, Me.Porta_ToolStripMenuItem})
        resources.ApplyResources(Me.InterfaceAndroid_ToolStripMenuItem, "InterfaceAndroid_ToolStripMenuItem")
        Me.InterfaceAndroid_ToolStripMenuItem.Name = "InterfaceAndroid_ToolStripMenuItem"
        Me.InterfaceAndroid_ToolStripMenuItem.Tag = "100000"
        '
        'ComunicaçãoAndroid_ToolStripMenuItem
        '
        Me.ComunicaçãoAndroid_ToolStripMenuItem.Image = My.Resources.Resources.Comunicacao
        Me.ComunicaçãoAndroid_ToolStripMenuItem.Name = "ComunicaçãoAndroid_ToolStripMenuItem"
        resources.ApplyResources(Me.ComunicaçãoAndroid_ToolStripMenuItem, "ComunicaçãoAndroid_ToolStripMenuItem")
        Me.ComunicaçãoAndroid_ToolStripMenuItem.Tag = "100100"
        '
        'PedidosNoMonitor_ToolStripMenuItem
        '
        Me.PedidosNoMonitor_ToolStripMenuItem.Image = My.Resources.Resources.PedidosNoMonitor
        Me.PedidosNoMonitor_ToolStripMenuItem.Name = "PedidosNoMonitor_ToolStripMenuItem"
        resources.ApplyResources(Me.PedidosNoMonitor_ToolStripMenuItem, "PedidosNoMonitor_ToolStripMenuItem")
        Me.PedidosNoMonitor_ToolStripMenuItem.Tag = "100200"
        '
        'CadastrodeDispositivos_ToolStripMenuItem
        '
        Me.CadastrodeDispositivos_ToolStripMenuItem.Image = My.Resources.Resources.Dispositivos
        Me.CadastrodeDispositivos_ToolStripMenuItem.Name = "CadastrodeDispositivos_ToolStripMenuItem"
        resources.ApplyResources(Me.CadastrodeDispositivos_ToolStripMenuItem, "CadastrodeDispositivos_ToolStripMenuItem")
        Me.CadastrodeDispositivos_ToolStripMenuItem.Tag = "100300"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        resources.ApplyResources(Me.ToolStripSeparator19, "ToolStripSeparator19")
        '
        'Porta_ToolStripMenuItem
        '
        resources.ApplyResources(Me.Porta_ToolStripMenuItem, "Porta_ToolStripMenuItem")
        Me.Porta_ToolStripMenuItem.Name = "Porta_ToolStripMenuItem"
        Me.Porta_ToolStripMenuItem.Tag = "100400"
        '
        'ToolStrip
        '
        Me.ToolStrip.GripMargin = New System.Windows.Forms.Padding(4)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel13, Me.Contas_ToolStripButton, Me.ToolStripLabel1, Me.Produtos_ToolStripButton, Me.ToolStripLabel2, Me.Garcons_ToolStripButton, Me.ToolStripSeparator1, Me.ToolStripLabel3, Me.ComandaContas_ToolStripButton, Me.ToolStripLabel4, Me.ToolStripLabel5, Me.ComandaGarcom_ToolStripButton, Me.ToolStripLabel6, Me.ToolStripLabel7, Me.ToolStripSeparator2, Me.ToolStripLabel8, Me.Print1_ToolStripButton, Me.ToolStripLabel9, Me.Print2_ToolStripButton, Me.ToolStripLabel10, Me.CupomConta_ToolStripButton, Me.ToolStripLabel14, Me.ToolStripSeparator14, Me.ToolStripLabel11, Me.Calculadora_ToolStripButton, Me.ToolStripLabel12, Me.Help_ToolStripButton})
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Name = "ToolStrip"
        Me.HelpProvider1.SetShowHelp(Me.ToolStrip, CType(resources.GetObject("ToolStrip.ShowHelp"), Boolean))
        '
        'ToolStripLabel13
        '
        Me.ToolStripLabel13.Name = "ToolStripLabel13"
        resources.ApplyResources(Me.ToolStripLabel13, "ToolStripLabel13")
        '
        'Contas_ToolStripButton
        '
        Me.Contas_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Contas_ToolStripButton.Image = My.Resources.Resources.Contas
        resources.ApplyResources(Me.Contas_ToolStripButton, "Contas_ToolStripButton")
        Me.Contas_ToolStripButton.Name = "Contas_ToolStripButton"
        Me.Contas_ToolStripButton.Tag = "20100"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        '
        'Produtos_ToolStripButton
        '
        Me.Produtos_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Produtos_ToolStripButton.Image = My.Resources.Resources.Produtos
        resources.ApplyResources(Me.Produtos_ToolStripButton, "Produtos_ToolStripButton")
        Me.Produtos_ToolStripButton.Name = "Produtos_ToolStripButton"
        Me.Produtos_ToolStripButton.Tag = "20200"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        '
        'Garcons_ToolStripButton
        '
        Me.Garcons_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Garcons_ToolStripButton.Image = My.Resources.Resources.Garcom
        resources.ApplyResources(Me.Garcons_ToolStripButton, "Garcons_ToolStripButton")
        Me.Garcons_ToolStripButton.Name = "Garcons_ToolStripButton"
        Me.Garcons_ToolStripButton.Tag = "20300"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Tag = "0"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        '
        'ComandaContas_ToolStripButton
        '
        Me.ComandaContas_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ComandaContas_ToolStripButton.Image = My.Resources.Resources.Comanda
        resources.ApplyResources(Me.ComandaContas_ToolStripButton, "ComandaContas_ToolStripButton")
        Me.ComandaContas_ToolStripButton.Name = "ComandaContas_ToolStripButton"
        Me.ComandaContas_ToolStripButton.Tag = "30300"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        resources.ApplyResources(Me.ToolStripLabel4, "ToolStripLabel4")
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        resources.ApplyResources(Me.ToolStripLabel5, "ToolStripLabel5")
        '
        'ComandaGarcom_ToolStripButton
        '
        Me.ComandaGarcom_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ComandaGarcom_ToolStripButton.Image = My.Resources.Resources.ComandaGarcom
        resources.ApplyResources(Me.ComandaGarcom_ToolStripButton, "ComandaGarcom_ToolStripButton")
        Me.ComandaGarcom_ToolStripButton.Name = "ComandaGarcom_ToolStripButton"
        Me.ComandaGarcom_ToolStripButton.Tag = "30100"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        resources.ApplyResources(Me.ToolStripLabel6, "ToolStripLabel6")
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        resources.ApplyResources(Me.ToolStripLabel7, "ToolStripLabel7")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Tag = "0"
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        resources.ApplyResources(Me.ToolStripLabel8, "ToolStripLabel8")
        '
        'Print1_ToolStripButton
        '
        Me.Print1_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Print1_ToolStripButton.Image = My.Resources.Resources.Print2
        resources.ApplyResources(Me.Print1_ToolStripButton, "Print1_ToolStripButton")
        Me.Print1_ToolStripButton.Name = "Print1_ToolStripButton"
        Me.Print1_ToolStripButton.Tag = "40100"
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        resources.ApplyResources(Me.ToolStripLabel9, "ToolStripLabel9")
        '
        'Print2_ToolStripButton
        '
        Me.Print2_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Print2_ToolStripButton.Image = My.Resources.Resources.Print3
        resources.ApplyResources(Me.Print2_ToolStripButton, "Print2_ToolStripButton")
        Me.Print2_ToolStripButton.Name = "Print2_ToolStripButton"
        Me.Print2_ToolStripButton.Tag = "40150"
        '
        'ToolStripLabel10
        '
        Me.ToolStripLabel10.Name = "ToolStripLabel10"
        resources.ApplyResources(Me.ToolStripLabel10, "ToolStripLabel10")
        '
        'CupomConta_ToolStripButton
        '
        Me.CupomConta_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CupomConta_ToolStripButton.Image = My.Resources.Resources.Print1
        resources.ApplyResources(Me.CupomConta_ToolStripButton, "CupomConta_ToolStripButton")
        Me.CupomConta_ToolStripButton.Name = "CupomConta_ToolStripButton"
        '
        'ToolStripLabel14
        '
        Me.ToolStripLabel14.Name = "ToolStripLabel14"
        resources.ApplyResources(Me.ToolStripLabel14, "ToolStripLabel14")
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'ToolStripLabel11
        '
        Me.ToolStripLabel11.Name = "ToolStripLabel11"
        resources.ApplyResources(Me.ToolStripLabel11, "ToolStripLabel11")
        '
        'Calculadora_ToolStripButton
        '
        Me.Calculadora_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Calculadora_ToolStripButton.Image = My.Resources.Resources.Calculadora
        resources.ApplyResources(Me.Calculadora_ToolStripButton, "Calculadora_ToolStripButton")
        Me.Calculadora_ToolStripButton.Name = "Calculadora_ToolStripButton"
        Me.Calculadora_ToolStripButton.Tag = "0"
        '
        'ToolStripLabel12
        '
        Me.ToolStripLabel12.Name = "ToolStripLabel12"
        resources.ApplyResources(Me.ToolStripLabel12, "ToolStripLabel12")
        '
        'Help_ToolStripButton
        '
        Me.Help_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help_ToolStripButton.Image = My.Resources.Resources.Help
        resources.ApplyResources(Me.Help_ToolStripButton, "Help_ToolStripButton")
        Me.Help_ToolStripButton.Name = "Help_ToolStripButton"
        Me.Help_ToolStripButton.Tag = "0"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.ToolStripStatusLabel, Me.ToolStripStatusLabelDate, Me.ToolStripStatusLabelTime, Me.ToolStripStatusLabelCapsLock, Me.ToolStripStatusLabelNumLock})
        resources.ApplyResources(Me.StatusStrip, "StatusStrip")
        Me.StatusStrip.Name = "StatusStrip"
        Me.HelpProvider1.SetShowHelp(Me.StatusStrip, CType(resources.GetObject("StatusStrip.ShowHelp"), Boolean))
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        resources.ApplyResources(Me.ToolStripProgressBar1, "ToolStripProgressBar1")
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        resources.ApplyResources(Me.ToolStripStatusLabel, "ToolStripStatusLabel")
        '
        'ToolStripStatusLabelDate
        '
        Me.ToolStripStatusLabelDate.Name = "ToolStripStatusLabelDate"
        resources.ApplyResources(Me.ToolStripStatusLabelDate, "ToolStripStatusLabelDate")
        '
        'ToolStripStatusLabelTime
        '
        Me.ToolStripStatusLabelTime.Name = "ToolStripStatusLabelTime"
        resources.ApplyResources(Me.ToolStripStatusLabelTime, "ToolStripStatusLabelTime")
        '
        'ToolStripStatusLabelCapsLock
        '
        Me.ToolStripStatusLabelCapsLock.Name = "ToolStripStatusLabelCapsLock"
        resources.ApplyResources(Me.ToolStripStatusLabelCapsLock, "ToolStripStatusLabelCapsLock")
        '
        'ToolStripStatusLabelNumLock
        '
        Me.ToolStripStatusLabelNumLock.Name = "ToolStripStatusLabelNumLock"
        resources.ApplyResources(Me.ToolStripStatusLabelNumLock, "ToolStripStatusLabelNumLock")
        '
        'AvisoVencimentoLabel
        '
        Me.AvisoVencimentoLabel.BackColor = System.Drawing.SystemColors.InactiveCaption
        resources.ApplyResources(Me.AvisoVencimentoLabel, "AvisoVencimentoLabel")
        Me.AvisoVencimentoLabel.ForeColor = System.Drawing.Color.Maroon
        Me.AvisoVencimentoLabel.Name = "AvisoVencimentoLabel"
        Me.HelpProvider1.SetShowHelp(Me.AvisoVencimentoLabel, CType(resources.GetObject("AvisoVencimentoLabel.ShowHelp"), Boolean))
        '
        'ImageList_Produtos
        '
        Me.ImageList_Produtos.ImageStream = CType(resources.GetObject("ImageList_Produtos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Produtos.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Produtos.Images.SetKeyName(0, "outros.ico")
        Me.ImageList_Produtos.Images.SetKeyName(1, "bebida.ico")
        Me.ImageList_Produtos.Images.SetKeyName(2, "comida.ico")
        Me.ImageList_Produtos.Images.SetKeyName(3, "lanche.ico")
        Me.ImageList_Produtos.Images.SetKeyName(4, "petisco.ico")
        Me.ImageList_Produtos.Images.SetKeyName(5, "cigarro.ico")
        Me.ImageList_Produtos.Images.SetKeyName(6, "marmitex.ico")
        '
        'ImageList_FotoGarcons
        '
        Me.ImageList_FotoGarcons.ImageStream = CType(resources.GetObject("ImageList_FotoGarcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_FotoGarcons.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_FotoGarcons.Images.SetKeyName(0, "generico_m1.png")
        Me.ImageList_FotoGarcons.Images.SetKeyName(1, "generico_f2.png")
        '
        'ImageList_Contas
        '
        Me.ImageList_Contas.ImageStream = CType(resources.GetObject("ImageList_Contas.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Contas.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Contas.Images.SetKeyName(0, "fechada")
        Me.ImageList_Contas.Images.SetKeyName(1, "aberta")
        Me.ImageList_Contas.Images.SetKeyName(2, "operacao")
        Me.ImageList_Contas.Images.SetKeyName(3, "impressa")
        Me.ImageList_Contas.Images.SetKeyName(4, "impressa2")
        Me.ImageList_Contas.Images.SetKeyName(5, "alerta")
        Me.ImageList_Contas.Images.SetKeyName(6, "imprimir")
        '
        'ImageList_CtaClientes
        '
        Me.ImageList_CtaClientes.ImageStream = CType(resources.GetObject("ImageList_CtaClientes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_CtaClientes.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_CtaClientes.Images.SetKeyName(0, "fechada")
        Me.ImageList_CtaClientes.Images.SetKeyName(1, "aberta")
        Me.ImageList_CtaClientes.Images.SetKeyName(2, "operacao")
        Me.ImageList_CtaClientes.Images.SetKeyName(3, "impressa")
        Me.ImageList_CtaClientes.Images.SetKeyName(4, "impressa2")
        Me.ImageList_CtaClientes.Images.SetKeyName(5, "alerta")
        Me.ImageList_CtaClientes.Images.SetKeyName(6, "imprimir")
        '
        'MDIParent1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.AvisoVencimentoLabel)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDIParent1"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Tag = "1000"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
