<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because it is declared WithEvents, any method in this class whose Handles clause names this
    ''' item is wired to it automatically when the field is assigned; assigning another item moves
    ''' those handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents Processamentos_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZerarTaxaServicoConta_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LimparLancamentosDeContasCorrente_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripSeparator only draws a divider line between neighbouring menu entries and carries
    ''' no command of its own.
    ''' </summary>
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The same index and key rule applies to the account images.
    ''' </summary>
    Friend WithEvents ImageList_Contas As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Like every field here, it holds Nothing until it is assigned, so reading its properties
    ''' before that raises NullReferenceException.
    ''' </summary>
    Friend WithEvents MigracaoDeVersao_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResumoTaxaEntrega_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separador1_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterfaceAndroid_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatorioFaturamentoDiaADia_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatorioSaldoCC_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Friend access lets any code in the same assembly reach this item, for example to enable,
    ''' hide or relabel it from another form.
    ''' </summary>
    Friend WithEvents AtualizaSaldoContaCorrente1_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComunicaçãoAndroid_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PedidosNoMonitor_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RelatorioQuantidadeAComprar_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A menu item only shows a submenu if other items are added to its DropDownItems collection;
    ''' the field declaration alone sets up no parent or child link.
    ''' </summary>
    Friend WithEvents Utililarios_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelecaoNumGarcomConta_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The same index and key rule applies to the client account images.
    ''' </summary>
    Friend WithEvents ImageList_CtaClientes As System.Windows.Forms.ImageList
    Friend WithEvents Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuadroContasDesativadas_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CadastrodeDispositivos_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The entries that follow are separate fields, so switching one on does not clear the others
    ''' unless handler code does that.
    ''' </summary>
    Friend WithEvents IdiomaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Portugues_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ingles_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Espanhol_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ingles_US_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Porta_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotaisContasEncerradasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AtualizaSaldoContasCorrente2_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is a clickable toolbar button rather than a menu entry, so its handlers respond to
    ''' clicks on the tool strip.
    ''' </summary>
    Friend WithEvents CupomConta_ToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripLabel shows text or an image on the tool strip and takes no focus.
    ''' </summary>
    Friend WithEvents ToolStripLabel14 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' The WithEvents rule above also applies to this item: replacing the field rewires every
    ''' handler that names it.
    ''' </summary>
    Friend WithEvents EmissaoCupomDaConta_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "Declarations"

    'Largura adotada no StatusLabel quando chamado alguma atividade, permitindo um aviso maior.
    Const kSubtraeWidthMeStatusLabel As Integer = 352

    ''' <summary>
    ''' Being a Private Const, its value is fixed at compile time and only this class can see it. It
    ''' holds a bare file name with no folder part.
    ''' </summary>
    Private Const FILE_RESOURCE As String = "Comanda.resources.dll"
#End Region

End Class
