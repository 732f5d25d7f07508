Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    Friend WithEvents CadastroDeClientes_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtratoContaCorrente_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManutencaoContaCorrente_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Relatorio_FaturamentoDiario_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Relatorio_FaturamentoMensal_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Relatorio_ResumoDiarioPorConta_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Relatorio_ResumoMensalPorConta_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Relatorio_TotaisDasContas_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Relatorio_ResumoDosImpostos_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LancamentosDeEntrada_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManutencaoDosSaldosEstoque_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Relatorio_Inventario_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuditoriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaComandasEncerradas_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabelaComandasAbertas_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaFaturamento_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaAcumuladoCaixa_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaTaxaDeServico_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComandaClienteCC_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComandaGarcomContas_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComandaGarcomClientesCC_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelecaoGarcomCodigo_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadroClientesEntregaEmDomicilio_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents Relatorio_ResumoProdutosVendidos_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
