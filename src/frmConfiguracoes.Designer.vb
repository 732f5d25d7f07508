<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguracoes
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguracoes))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.AceitarLoginWindows = New System.Windows.Forms.CheckBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelarButton = New System.Windows.Forms.Button()
        Me.AplicarButton = New System.Windows.Forms.Button()
        Me.HoraFechamentoCaixa = New System.Windows.Forms.MaskedTextBox()
        Me.QuantDiasManterFatur_TextBox = New System.Windows.Forms.TextBox()
        Me.QuantDiasManterCmd_TextBox = New System.Windows.Forms.TextBox()
        Me.ListarProdGrupalizado_CheckBox = New System.Windows.Forms.CheckBox()
        Me.TaxaServico_TextBox = New System.Windows.Forms.TextBox()
        Me.TxServicoSobreConta_CheckBox = New System.Windows.Forms.CheckBox()
        Me.OcultarDigCodGarcom_CheckBox = New System.Windows.Forms.CheckBox()
        Me.TempoAlertaContaSemMov_TextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TempoRefrescarContas_TextBox = New System.Windows.Forms.TextBox()
        Me.TempoQuadroMesasAberto_TextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NomeEmpresaNoCupom_CheckBox = New System.Windows.Forms.CheckBox()
        Me.SimboloMonetario_TextBox = New System.Windows.Forms.TextBox()
        Me.ShowMultiplasComandas_CheckBox = New System.Windows.Forms.CheckBox()
        Me.NomeGarcomNoCupom_CheckBox = New System.Windows.Forms.CheckBox()
        Me.MensagemCupom_TextBox = New System.Windows.Forms.TextBox()
        Me.ContaAnalitica_CheckBox = New System.Windows.Forms.CheckBox()
        Me.TempoQuadroComandaAberto_TextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Computadores_ComboBox = New System.Windows.Forms.ComboBox()
        Me.TempoMaxCancPedido_TextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TempoEnviarPedido_TextBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.EncerrarCtaSemCupom_CheckBox = New System.Windows.Forms.CheckBox()
        Me.QuantDiasManterLancEntrada_TextBox = New System.Windows.Forms.TextBox()
        Me.RecCredCcEmCaixa_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ApresNoRelCredCC_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ModeloCupom_ComboBox = New System.Windows.Forms.ComboBox()
        Me.ImpedirLancSemEstoque_CheckBox = New System.Windows.Forms.CheckBox()
        Me.AlterarTxServTransf_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ApresQuadroContasOA_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ApresResumoReceb_CheckBox = New System.Windows.Forms.CheckBox()
        Me.LimiteTroco_TextBox = New System.Windows.Forms.TextBox()
        Me.MascaraQuantidade_TextBox = New System.Windows.Forms.TextBox()
        Me.ExigirSenhaExcluirProd_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.UsarCodBarraProd_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ConfigQuadro_Button = New System.Windows.Forms.Button()
        Me.LiberarLarguraForm_CheckBox = New System.Windows.Forms.CheckBox()
        Me.PrintModoVB6_CheckBox = New System.Windows.Forms.CheckBox()
        Me.SaltarFocoQuantidade_CheckBox = New System.Windows.Forms.CheckBox()
        Me.EditarTaxaServico_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LimiteDesativarCtas_TextBox = New System.Windows.Forms.TextBox()
        Me.DesativarCtaNoEncerramento_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.NomeCtaDesativada_TextBox = New System.Windows.Forms.TextBox()
        Me.AlterarNomeCtaDesativada_CheckBox = New System.Windows.Forms.CheckBox()
        Me.UsarTecladoVirtual_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ShowMsgPedidoNaoEnviado_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ExigirSenhaAlterarProd_CheckBox = New System.Windows.Forms.CheckBox()
        Me.AcumularPedidos_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ModeloPedido_ComboBox = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.TempoRefrescarComanda_TextBox = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        '
        'AceitarLoginWindows
        '
        resources.ApplyResources(Me.AceitarLoginWindows, "AceitarLoginWindows")
        Me.AceitarLoginWindows.Name = "AceitarLoginWindows"
        Me.ToolTip1.SetToolTip(Me.AceitarLoginWindows, resources.GetString("AceitarLoginWindows.ToolTip"))
        Me.AceitarLoginWindows.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        resources.ApplyResources(Me.OkButton, "OkButton")
        Me.OkButton.ForeColor = System.Drawing.Color.Green
        Me.OkButton.Name = "OkButton"
        Me.ToolTip1.SetToolTip(Me.OkButton, resources.GetString("OkButton.ToolTip"))
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelarButton
        '
        resources.ApplyResources(Me.CancelarButton, "CancelarButton")
        Me.CancelarButton.ForeColor = System.Drawing.Color.Maroon
        Me.CancelarButton.Name = "CancelarButton"
        Me.ToolTip1.SetToolTip(Me.CancelarButton, resources.GetString("CancelarButton.ToolTip"))
        Me.CancelarButton.UseVisualStyleBackColor = True
        '
        'AplicarButton
        '
        resources.ApplyResources(Me.AplicarButton, "AplicarButton")
        Me.AplicarButton.ForeColor = System.Drawing.Color.Navy
        Me.AplicarButton.Name = "AplicarButton"
        Me.ToolTip1.SetToolTip(Me.AplicarButton, resources.GetString("AplicarButton.ToolTip"))
        Me.AplicarButton.UseVisualStyleBackColor = True
        '
        'HoraFechamentoCaixa
        '
        Me.HoraFechamentoCaixa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.HoraFechamentoCaixa, "HoraFechamentoCaixa")
        Me.HoraFechamentoCaixa.ForeColor = System.Drawing.Color.Navy
        Me.HoraFechamentoCaixa.Name = "HoraFechamentoCaixa"
        Me.ToolTip1.SetToolTip(Me.HoraFechamentoCaixa, resources.GetString("HoraFechamentoCaixa.ToolTip"))
        '
        'QuantDiasManterFatur_TextBox
        '
        Me.QuantDiasManterFatur_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.QuantDiasManterFatur_TextBox, "QuantDiasManterFatur_TextBox")
        Me.QuantDiasManterFatur_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.QuantDiasManterFatur_TextBox.Name = "QuantDiasManterFatur_TextBox"
        Me.ToolTip1.SetToolTip(Me.QuantDiasManterFatur_TextBox, resources.GetString("QuantDiasManterFatur_TextBox.ToolTip"))
        '
        'QuantDiasManterCmd_TextBox
        '
        Me.QuantDiasManterCmd_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.QuantDiasManterCmd_TextBox, "QuantDiasManterCmd_TextBox")
        Me.QuantDiasManterCmd_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.QuantDiasManterCmd_TextBox.Name = "QuantDiasManterCmd_TextBox"
        Me.ToolTip1.SetToolTip(Me.QuantDiasManterCmd_TextBox, resources.GetString("QuantDiasManterCmd_TextBox.ToolTip"))
        '
        'ListarProdGrupalizado_CheckBox
        '
        resources.ApplyResources(Me.ListarProdGrupalizado_CheckBox, "ListarProdGrupalizado_CheckBox")
        Me.ListarProdGrupalizado_CheckBox.Name = "ListarProdGrupalizado_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ListarProdGrupalizado_CheckBox, resources.GetString("ListarProdGrupalizado_CheckBox.ToolTip"))
        Me.ListarProdGrupalizado_CheckBox.UseVisualStyleBackColor = True
        '
        'TaxaServico_TextBox
        '
        Me.TaxaServico_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TaxaServico_TextBox, "TaxaServico_TextBox")
        Me.TaxaServico_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.TaxaServico_TextBox.Name = "TaxaServico_TextBox"
        Me.ToolTip1.SetToolTip(Me.TaxaServico_TextBox, resources.GetString("TaxaServico_TextBox.ToolTip"))
        '
        'TxServicoSobreConta_CheckBox
        '
        resources.ApplyResources(Me.TxServicoSobreConta_CheckBox, "TxServicoSobreConta_CheckBox")
        Me.TxServicoSobreConta_CheckBox.Name = "TxServicoSobreConta_CheckBox"
        Me.ToolTip1.SetToolTip(Me.TxServicoSobreConta_CheckBox, resources.GetString("TxServicoSobreConta_CheckBox.ToolTip"))
        Me.TxServicoSobreConta_CheckBox.UseVisualStyleBackColor = True
        '
        'OcultarDigCodGarcom_CheckBox
        '
        resources.ApplyResources(Me.OcultarDigCodGarcom_CheckBox, "OcultarDigCodGarcom_CheckBox")
        Me.OcultarDigCodGarcom_CheckBox.Name = "OcultarDigCodGarcom_CheckBox"
        Me.ToolTip1.SetToolTip(Me.OcultarDigCodGarcom_CheckBox, resources.GetString("OcultarDigCodGarcom_CheckBox.ToolTip"))
        Me.OcultarDigCodGarcom_CheckBox.UseVisualStyleBackColor = True
        '
        'TempoAlertaContaSemMov_TextBox
        '
        Me.TempoAlertaContaSemMov_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TempoAlertaContaSemMov_TextBox, "TempoAlertaContaSemMov_TextBox")
        Me.TempoAlertaContaSemMov_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.TempoAlertaContaSemMov_TextBox.Name = "TempoAlertaContaSemMov_TextBox"
        Me.ToolTip1.SetToolTip(Me.TempoAlertaContaSemMov_TextBox, resources.GetString("TempoAlertaContaSemMov_TextBox.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'TempoRefrescarContas_TextBox
        '
        Me.TempoRefrescarContas_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TempoRefrescarContas_TextBox, "TempoRefrescarContas_TextBox")
        Me.TempoRefrescarContas_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.TempoRefrescarContas_TextBox.Name = "TempoRefrescarContas_TextBox"
        Me.ToolTip1.SetToolTip(Me.TempoRefrescarContas_TextBox, resources.GetString("TempoRefrescarContas_TextBox.ToolTip"))
        '
        'TempoQuadroMesasAberto_TextBox
        '
        Me.TempoQuadroMesasAberto_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TempoQuadroMesasAberto_TextBox, "TempoQuadroMesasAberto_TextBox")
        Me.TempoQuadroMesasAberto_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.TempoQuadroMesasAberto_TextBox.Name = "TempoQuadroMesasAberto_TextBox"
        Me.ToolTip1.SetToolTip(Me.TempoQuadroMesasAberto_TextBox, resources.GetString("TempoQuadroMesasAberto_TextBox.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'NomeEmpresaNoCupom_CheckBox
        '
        resources.ApplyResources(Me.NomeEmpresaNoCupom_CheckBox, "NomeEmpresaNoCupom_CheckBox")
        Me.NomeEmpresaNoCupom_CheckBox.Name = "NomeEmpresaNoCupom_CheckBox"
        Me.ToolTip1.SetToolTip(Me.NomeEmpresaNoCupom_CheckBox, resources.GetString("NomeEmpresaNoCupom_CheckBox.ToolTip"))
        Me.NomeEmpresaNoCupom_CheckBox.UseVisualStyleBackColor = True
        '
        'SimboloMonetario_TextBox
        '
        Me.SimboloMonetario_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.SimboloMonetario_TextBox, "SimboloMonetario_TextBox")
        Me.SimboloMonetario_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.SimboloMonetario_TextBox.Name = "SimboloMonetario_TextBox"
        Me.ToolTip1.SetToolTip(Me.SimboloMonetario_TextBox, resources.GetString("SimboloMonetario_TextBox.ToolTip"))
        '
        'ShowMultiplasComandas_CheckBox
        '
        resources.ApplyResources(Me.ShowMultiplasComandas_CheckBox, "ShowMultiplasComandas_CheckBox")
        Me.ShowMultiplasComandas_CheckBox.Name = "ShowMultiplasComandas_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ShowMultiplasComandas_CheckBox, resources.GetString("ShowMultiplasComandas_CheckBox.ToolTip"))
        Me.ShowMultiplasComandas_CheckBox.UseVisualStyleBackColor = True
        '
        'NomeGarcomNoCupom_CheckBox
        '
        resources.ApplyResources(Me.NomeGarcomNoCupom_CheckBox, "NomeGarcomNoCupom_CheckBox")
        Me.NomeGarcomNoCupom_CheckBox.Name = "NomeGarcomNoCupom_CheckBox"
        Me.ToolTip1.SetToolTip(Me.NomeGarcomNoCupom_CheckBox, resources.GetString("NomeGarcomNoCupom_CheckBox.ToolTip"))
        Me.NomeGarcomNoCupom_CheckBox.UseVisualStyleBackColor = True
        '
        'MensagemCupom_TextBox
        '
        Me.MensagemCupom_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.MensagemCupom_TextBox, "MensagemCupom_TextBox")
        Me.MensagemCupom_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.MensagemCupom_TextBox.Name = "MensagemCupom_TextBox"
        Me.ToolTip1.SetToolTip(Me.MensagemCupom_TextBox, resources.GetString("MensagemCupom_TextBox.ToolTip"))
        '
        'ContaAnalitica_CheckBox
        '
        resources.ApplyResources(Me.ContaAnalitica_CheckBox, "ContaAnalitica_CheckBox")
        Me.ContaAnalitica_CheckBox.Name = "ContaAnalitica_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ContaAnalitica_CheckBox, resources.GetString("ContaAnalitica_CheckBox.ToolTip"))
        Me.ContaAnalitica_CheckBox.UseVisualStyleBackColor = True
        '
        'TempoQuadroComandaAberto_TextBox
        '
        Me.TempoQuadroComandaAberto_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TempoQuadroComandaAberto_TextBox, "TempoQuadroComandaAberto_TextBox")
        Me.TempoQuadroComandaAberto_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.TempoQuadroComandaAberto_TextBox.Name = "TempoQuadroComandaAberto_TextBox"
        Me.ToolTip1.SetToolTip(Me.TempoQuadroComandaAberto_TextBox, resources.GetString("TempoQuadroComandaAberto_TextBox.ToolTip"))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.ToolTip1.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'Computadores_ComboBox
        '
        Me.Computadores_ComboBox.DisplayMember = "Descricao"
        Me.Computadores_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Computadores_ComboBox, "Computadores_ComboBox")
        Me.Computadores_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.Computadores_ComboBox.FormattingEnabled = True
        Me.Computadores_ComboBox.Name = "Computadores_ComboBox"
        Me.ToolTip1.SetToolTip(Me.Computadores_ComboBox, resources.GetString("Computadores_ComboBox.ToolTip"))
        Me.Computadores_ComboBox.ValueMember = "Id_Computador"
        '
        'TempoMaxCancPedido_TextBox
        '
        Me.TempoMaxCancPedido_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TempoMaxCancPedido_TextBox, "TempoMaxCancPedido_TextBox")
        Me.TempoMaxCancPedido_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.TempoMaxCancPedido_TextBox.Name = "TempoMaxCancPedido_TextBox"
        Me.ToolTip1.SetToolTip(Me.TempoMaxCancPedido_TextBox, resources.GetString("TempoMaxCancPedido_TextBox.ToolTip"))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.ToolTip1.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'TempoEnviarPedido_TextBox
        '
        Me.TempoEnviarPedido_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TempoEnviarPedido_TextBox, "TempoEnviarPedido_TextBox")
        Me.TempoEnviarPedido_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.TempoEnviarPedido_TextBox.Name = "TempoEnviarPedido_TextBox"
        Me.ToolTip1.SetToolTip(Me.TempoEnviarPedido_TextBox, resources.GetString("TempoEnviarPedido_TextBox.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'EncerrarCtaSemCupom_CheckBox
        '
        resources.ApplyResources(Me.EncerrarCtaSemCupom_CheckBox, "EncerrarCtaSemCupom_CheckBox")
        Me.EncerrarCtaSemCupom_CheckBox.Name = "EncerrarCtaSemCupom_CheckBox"
        Me.ToolTip1.SetToolTip(Me.EncerrarCtaSemCupom_CheckBox, resources.GetString("EncerrarCtaSemCupom_CheckBox.ToolTip"))
        Me.EncerrarCtaSemCupom_CheckBox.UseVisualStyleBackColor = True
        '
        'QuantDiasManterLancEntrada_TextBox
        '
        Me.QuantDiasManterLancEntrada_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.QuantDiasManterLancEntrada_TextBox, "QuantDiasManterLancEntrada_TextBox")
        Me.QuantDiasManterLancEntrada_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.QuantDiasManterLancEntrada_TextBox.Name = "QuantDiasManterLancEntrada_TextBox"
        Me.ToolTip1.SetToolTip(Me.QuantDiasManterLancEntrada_TextBox, resources.GetString("QuantDiasManterLancEntrada_TextBox.ToolTip"))
        '
        'RecCredCcEmCaixa_CheckBox
        '
        resources.ApplyResources(Me.RecCredCcEmCaixa_CheckBox, "RecCredCcEmCaixa_CheckBox")
        Me.RecCredCcEmCaixa_CheckBox.Name = "RecCredCcEmCaixa_CheckBox"
        Me.ToolTip1.SetToolTip(Me.RecCredCcEmCaixa_CheckBox, resources.GetString("RecCredCcEmCaixa_CheckBox.ToolTip"))
        Me.RecCredCcEmCaixa_CheckBox.UseVisualStyleBackColor = True
        '
        'ApresNoRelCredCC_CheckBox
        '
        resources.ApplyResources(Me.ApresNoRelCredCC_CheckBox, "ApresNoRelCredCC_CheckBox")
        Me.ApresNoRelCredCC_CheckBox.Name = "ApresNoRelCredCC_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ApresNoRelCredCC_CheckBox, resources.GetString("ApresNoRelCredCC_CheckBox.ToolTip"))
        Me.ApresNoRelCredCC_CheckBox.UseVisualStyleBackColor = True
        '
        'ModeloCupom_ComboBox
        '
        Me.ModeloCupom_ComboBox.DisplayMember = "ModeloCupom"
        Me.ModeloCupom_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ModeloCupom_ComboBox, "ModeloCupom_ComboBox")
        Me.ModeloCupom_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.ModeloCupom_ComboBox.FormattingEnabled = True
        Me.ModeloCupom_ComboBox.Items.AddRange(New Object() {resources.GetString("ModeloCupom_ComboBox.Items"), resources.GetString("ModeloCupom_ComboBox.Items1"), resources.GetString("ModeloCupom_ComboBox.Items2")})
        Me.ModeloCupom_ComboBox.Name = "ModeloCupom_ComboBox"
        Me.ToolTip1.SetToolTip(Me.ModeloCupom_ComboBox, resources.GetString("ModeloCupom_ComboBox.ToolTip"))
        Me.ModeloCupom_ComboBox.ValueMember = "ModeloCupom"
        '
        'ImpedirLancSemEstoque_CheckBox
        '
        resources.ApplyResources(Me.ImpedirLancSemEstoque_CheckBox, "ImpedirLancSemEstoque_CheckBox")
        Me.ImpedirLancSemEstoque_CheckBox.Name = "ImpedirLancSemEstoque_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ImpedirLancSemEstoque_CheckBox, resources.GetString("ImpedirLancSemEstoque_CheckBox.ToolTip"))
        Me.ImpedirLancSemEstoque_CheckBox.UseVisualStyleBackColor = True
        '
        'AlterarTxServTransf_CheckBox
        '
        resources.ApplyResources(Me.AlterarTxServTransf_CheckBox, "AlterarTxServTransf_CheckBox")
        Me.AlterarTxServTransf_CheckBox.Name = "AlterarTxServTransf_CheckBox"
        Me.ToolTip1.SetToolTip(Me.AlterarTxServTransf_CheckBox, resources.GetString("AlterarTxServTransf_CheckBox.ToolTip"))
        Me.AlterarTxServTransf_CheckBox.UseVisualStyleBackColor = True
        '
        'ApresQuadroContasOA_CheckBox
        '
        resources.ApplyResources(Me.ApresQuadroContasOA_CheckBox, "ApresQuadroContasOA_CheckBox")
        Me.ApresQuadroContasOA_CheckBox.Name = "ApresQuadroContasOA_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ApresQuadroContasOA_CheckBox, resources.GetString("ApresQuadroContasOA_CheckBox.ToolTip"))
        Me.ApresQuadroContasOA_CheckBox.UseVisualStyleBackColor = True
        '
        'ApresResumoReceb_CheckBox
        '
        resources.ApplyResources(Me.ApresResumoReceb_CheckBox, "ApresResumoReceb_CheckBox")
        Me.ApresResumoReceb_CheckBox.Name = "ApresResumoReceb_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ApresResumoReceb_CheckBox, resources.GetString("ApresResumoReceb_CheckBox.ToolTip"))
        Me.ApresResumoReceb_CheckBox.UseVisualStyleBackColor = True
        '
        'LimiteTroco_TextBox
        '
        Me.LimiteTroco_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LimiteTroco_TextBox, "LimiteTroco_TextBox")
        Me.LimiteTroco_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.LimiteTroco_TextBox.Name = "LimiteTroco_TextBox"
        Me.ToolTip1.SetToolTip(Me.LimiteTroco_TextBox, resources.GetString("LimiteTroco_TextBox.ToolTip"))
        '
        'MascaraQuantidade_TextBox
        '
        Me.MascaraQuantidade_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.MascaraQuantidade_TextBox, "MascaraQuantidade_TextBox")
        Me.MascaraQuantidade_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.MascaraQuantidade_TextBox.Name = "MascaraQuantidade_TextBox"
        Me.ToolTip1.SetToolTip(Me.MascaraQuantidade_TextBox, resources.GetString("MascaraQuantidade_TextBox.ToolTip"))
        '
        'ExigirSenhaExcluirProd_CheckBox
        '
        resources.ApplyResources(Me.ExigirSenhaExcluirProd_CheckBox, "ExigirSenhaExcluirProd_CheckBox")
        Me.ExigirSenhaExcluirProd_CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExigirSenhaExcluirProd_CheckBox.Name = "ExigirSenhaExcluirProd_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ExigirSenhaExcluirProd_CheckBox, resources.GetString("ExigirSenhaExcluirProd_CheckBox.ToolTip"))
        Me.ExigirSenhaExcluirProd_CheckBox.UseVisualStyleBackColor = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'UsarCodBarraProd_CheckBox
        '
        resources.ApplyResources(Me.UsarCodBarraProd_CheckBox, "UsarCodBarraProd_CheckBox")
        Me.UsarCodBarraProd_CheckBox.Name = "UsarCodBarraProd_CheckBox"
        Me.ToolTip1.SetToolTip(Me.UsarCodBarraProd_CheckBox, resources.GetString("UsarCodBarraProd_CheckBox.ToolTip"))
        Me.UsarCodBarraProd_CheckBox.UseVisualStyleBackColor = True
        '
        'ConfigQuadro_Button
        '
        Me.ConfigQuadro_Button.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.ConfigQuadro_Button, "ConfigQuadro_Button")
        Me.ConfigQuadro_Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ConfigQuadro_Button.Name = "ConfigQuadro_Button"
        Me.ConfigQuadro_Button.Tag = "192;255;255"
        Me.ToolTip1.SetToolTip(Me.ConfigQuadro_Button, resources.GetString("ConfigQuadro_Button.ToolTip"))
        Me.ConfigQuadro_Button.UseVisualStyleBackColor = False
        '
        'LiberarLarguraForm_CheckBox
        '
        resources.ApplyResources(Me.LiberarLarguraForm_CheckBox, "LiberarLarguraForm_CheckBox")
        Me.LiberarLarguraForm_CheckBox.Name = "LiberarLarguraForm_CheckBox"
        Me.ToolTip1.SetToolTip(Me.LiberarLarguraForm_CheckBox, resources.GetString("LiberarLarguraForm_CheckBox.ToolTip"))
        Me.LiberarLarguraForm_CheckBox.UseVisualStyleBackColor = True
        '
        'PrintModoVB6_CheckBox
        '
        resources.ApplyResources(Me.PrintModoVB6_CheckBox, "PrintModoVB6_CheckBox")
        Me.PrintModoVB6_CheckBox.Name = "PrintModoVB6_CheckBox"
        Me.ToolTip1.SetToolTip(Me.PrintModoVB6_CheckBox, resources.GetString("PrintModoVB6_CheckBox.ToolTip"))
        Me.PrintModoVB6_CheckBox.UseVisualStyleBackColor = True
        '
        'SaltarFocoQuantidade_CheckBox
        '
        resources.ApplyResources(Me.SaltarFocoQuantidade_CheckBox, "SaltarFocoQuantidade_CheckBox")
        Me.SaltarFocoQuantidade_CheckBox.Name = "SaltarFocoQuantidade_CheckBox"
        Me.ToolTip1.SetToolTip(Me.SaltarFocoQuantidade_CheckBox, resources.GetString("SaltarFocoQuantidade_CheckBox.ToolTip"))
        Me.SaltarFocoQuantidade_CheckBox.UseVisualStyleBackColor = True
        '
        'EditarTaxaServico_CheckBox
        '
        resources.ApplyResources(Me.EditarTaxaServico_CheckBox, "EditarTaxaServico_CheckBox")
        Me.EditarTaxaServico_CheckBox.Name = "EditarTaxaServico_CheckBox"
        Me.ToolTip1.SetToolTip(Me.EditarTaxaServico_CheckBox, resources.GetString("EditarTaxaServico_CheckBox.ToolTip"))
        Me.EditarTaxaServico_CheckBox.UseVisualStyleBackColor = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.ToolTip1.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'LimiteDesativarCtas_TextBox
        '
        Me.LimiteDesativarCtas_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LimiteDesativarCtas_TextBox, "LimiteDesativarCtas_TextBox")
        Me.LimiteDesativarCtas_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.LimiteDesativarCtas_TextBox.Name = "LimiteDesativarCtas_TextBox"
        Me.ToolTip1.SetToolTip(Me.LimiteDesativarCtas_TextBox, resources.GetString("LimiteDesativarCtas_TextBox.ToolTip"))
        '
        'DesativarCtaNoEncerramento_CheckBox
        '
        resources.ApplyResources(Me.DesativarCtaNoEncerramento_CheckBox, "DesativarCtaNoEncerramento_CheckBox")
        Me.DesativarCtaNoEncerramento_CheckBox.Name = "DesativarCtaNoEncerramento_CheckBox"
        Me.ToolTip1.SetToolTip(Me.DesativarCtaNoEncerramento_CheckBox, resources.GetString("DesativarCtaNoEncerramento_CheckBox.ToolTip"))
        Me.DesativarCtaNoEncerramento_CheckBox.UseVisualStyleBackColor = True
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.ToolTip1.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        '
        'NomeCtaDesativada_TextBox
        '
        Me.NomeCtaDesativada_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.NomeCtaDesativada_TextBox, "NomeCtaDesativada_TextBox")
        Me.NomeCtaDesativada_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.NomeCtaDesativada_TextBox.Name = "NomeCtaDesativada_TextBox"
        Me.ToolTip1.SetToolTip(Me.NomeCtaDesativada_TextBox, resources.GetString("NomeCtaDesativada_TextBox.ToolTip"))
        '
        'AlterarNomeCtaDesativada_CheckBox
        '
        resources.ApplyResources(Me.AlterarNomeCtaDesativada_CheckBox, "AlterarNomeCtaDesativada_CheckBox")
        Me.AlterarNomeCtaDesativada_CheckBox.Name = "AlterarNomeCtaDesativada_CheckBox"
        Me.ToolTip1.SetToolTip(Me.AlterarNomeCtaDesativada_CheckBox, resources.GetString("AlterarNomeCtaDesativada_CheckBox.ToolTip"))
        Me.AlterarNomeCtaDesativada_CheckBox.UseVisualStyleBackColor = True
        '
        'UsarTecladoVirtual_CheckBox
        '
        resources.ApplyResources(Me.UsarTecladoVirtual_CheckBox, "UsarTecladoVirtual_CheckBox")
        Me.UsarTecladoVirtual_CheckBox.Name = "UsarTecladoVirtual_CheckBox"
        Me.ToolTip1.SetToolTip(Me.UsarTecladoVirtual_CheckBox, resources.GetString("UsarTecladoVirtual_CheckBox.ToolTip"))
        Me.UsarTecladoVirtual_CheckBox.UseVisualStyleBackColor = True
        '
        'ShowMsgPedidoNaoEnviado_CheckBox
        '
        resources.ApplyResources(Me.ShowMsgPedidoNaoEnviado_CheckBox, "ShowMsgPedidoNaoEnviado_CheckBox")
        Me.ShowMsgPedidoNaoEnviado_CheckBox.Name = "ShowMsgPedidoNaoEnviado_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ShowMsgPedidoNaoEnviado_CheckBox, resources.GetString("ShowMsgPedidoNaoEnviado_CheckBox.ToolTip"))
        Me.ShowMsgPedidoNaoEnviado_CheckBox.UseVisualStyleBackColor = True
        '
        'ExigirSenhaAlterarProd_CheckBox
        '
        resources.ApplyResources(Me.ExigirSenhaAlterarProd_CheckBox, "ExigirSenhaAlterarProd_CheckBox")
        Me.ExigirSenhaAlterarProd_CheckBox.Name = "ExigirSenhaAlterarProd_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ExigirSenhaAlterarProd_CheckBox, resources.GetString("ExigirSenhaAlterarProd_CheckBox.ToolTip"))
        Me.ExigirSenhaAlterarProd_CheckBox.UseVisualStyleBackColor = True
        '
        'AcumularPedidos_CheckBox
        '
        resources.ApplyResources(Me.AcumularPedidos_CheckBox, "AcumularPedidos_CheckBox")
        Me.AcumularPedidos_CheckBox.Name = "AcumularPedidos_CheckBox"
        Me.ToolTip1.SetToolTip(Me.AcumularPedidos_CheckBox, resources.GetString("AcumularPedidos_CheckBox.ToolTip"))
        Me.AcumularPedidos_CheckBox.UseVisualStyleBackColor = True
        '
        'ModeloPedido_ComboBox
        '
        Me.ModeloPedido_ComboBox.DisplayMember = "ModeloPedido"
        Me.ModeloPedido_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ModeloPedido_ComboBox, "ModeloPedido_ComboBox")
        Me.ModeloPedido_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.ModeloPedido_ComboBox.FormattingEnabled = True
        Me.ModeloPedido_ComboBox.Name = "ModeloPedido_ComboBox"
        Me.ToolTip1.SetToolTip(Me.ModeloPedido_ComboBox, resources.GetString("ModeloPedido_ComboBox.ToolTip"))
        Me.ModeloPedido_ComboBox.ValueMember = "ModeloPedido"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.QuantDiasManterLancEntrada_TextBox)
        Me.Panel1.Controls.Add(Me.Computadores_ComboBox)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.QuantDiasManterCmd_TextBox)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.QuantDiasManterFatur_TextBox)
        Me.Panel1.Controls.Add(Me.HoraFechamentoCaixa)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.AceitarLoginWindows)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Name = "Label14"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Name = "Label8"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ShowMsgPedidoNaoEnviado_CheckBox)
        Me.Panel2.Controls.Add(Me.EditarTaxaServico_CheckBox)
        Me.Panel2.Controls.Add(Me.SaltarFocoQuantidade_CheckBox)
        Me.Panel2.Controls.Add(Me.ApresResumoReceb_CheckBox)
        Me.Panel2.Controls.Add(Me.ImpedirLancSemEstoque_CheckBox)
        Me.Panel2.Controls.Add(Me.EncerrarCtaSemCupom_CheckBox)
        Me.Panel2.Controls.Add(Me.ShowMultiplasComandas_CheckBox)
        Me.Panel2.Controls.Add(Me.UsarTecladoVirtual_CheckBox)
        Me.Panel2.Controls.Add(Me.TxServicoSobreConta_CheckBox)
        Me.Panel2.Controls.Add(Me.ListarProdGrupalizado_CheckBox)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.TempoRefrescarComanda_TextBox)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Controls.Add(Me.LiberarLarguraForm_CheckBox)
        Me.Panel4.Controls.Add(Me.ConfigQuadro_Button)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.UsarCodBarraProd_CheckBox)
        Me.Panel4.Controls.Add(Me.ApresQuadroContasOA_CheckBox)
        Me.Panel4.Controls.Add(Me.TempoQuadroComandaAberto_TextBox)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.OcultarDigCodGarcom_CheckBox)
        Me.Panel4.Controls.Add(Me.TempoAlertaContaSemMov_TextBox)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.TempoRefrescarContas_TextBox)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.TempoQuadroMesasAberto_TextBox)
        Me.Panel4.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.ModeloPedido_ComboBox)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.AcumularPedidos_CheckBox)
        Me.Panel3.Controls.Add(Me.PrintModoVB6_CheckBox)
        Me.Panel3.Controls.Add(Me.ModeloCupom_ComboBox)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.ApresNoRelCredCC_CheckBox)
        Me.Panel3.Controls.Add(Me.TempoEnviarPedido_TextBox)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.TempoMaxCancPedido_TextBox)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.ContaAnalitica_CheckBox)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.MensagemCupom_TextBox)
        Me.Panel3.Controls.Add(Me.NomeGarcomNoCupom_CheckBox)
        Me.Panel3.Controls.Add(Me.NomeEmpresaNoCupom_CheckBox)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Name = "Label21"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Name = "Label18"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel5)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.NomeCtaDesativada_TextBox)
        Me.Panel5.Controls.Add(Me.AlterarNomeCtaDesativada_CheckBox)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.LimiteDesativarCtas_TextBox)
        Me.Panel5.Controls.Add(Me.DesativarCtaNoEncerramento_CheckBox)
        Me.Panel5.Controls.Add(Me.MascaraQuantidade_TextBox)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.LimiteTroco_TextBox)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.AlterarTxServTransf_CheckBox)
        Me.Panel5.Controls.Add(Me.RecCredCcEmCaixa_CheckBox)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.SimboloMonetario_TextBox)
        Me.Panel5.Controls.Add(Me.TaxaServico_TextBox)
        Me.Panel5.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel6)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.ExigirSenhaAlterarProd_CheckBox)
        Me.Panel6.Controls.Add(Me.ExigirSenhaExcluirProd_CheckBox)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'TempoRefrescarComanda_TextBox
        '
        Me.TempoRefrescarComanda_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TempoRefrescarComanda_TextBox, "TempoRefrescarComanda_TextBox")
        Me.TempoRefrescarComanda_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.TempoRefrescarComanda_TextBox.Name = "TempoRefrescarComanda_TextBox"
        Me.ToolTip1.SetToolTip(Me.TempoRefrescarComanda_TextBox, resources.GetString("TempoRefrescarComanda_TextBox.ToolTip"))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'frmConfiguracoes
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.AplicarButton)
        Me.Controls.Add(Me.CancelarButton)
        Me.Controls.Add(Me.OkButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmConfiguracoes"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelarButton As System.Windows.Forms.Button
    Friend WithEvents AplicarButton As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents AceitarLoginWindows As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents HoraFechamentoCaixa As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents QuantDiasManterCmd_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents QuantDiasManterFatur_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ListarProdGrupalizado_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TempoAlertaContaSemMov_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TempoRefrescarContas_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TempoQuadroMesasAberto_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxServicoSobreConta_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TaxaServico_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OcultarDigCodGarcom_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NomeEmpresaNoCupom_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents UsarTecladoVirtual_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SimboloMonetario_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShowMultiplasComandas_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NomeGarcomNoCupom_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents MensagemCupom_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ContaAnalitica_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TempoQuadroComandaAberto_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Computadores_ComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TempoMaxCancPedido_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TempoEnviarPedido_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents EncerrarCtaSemCupom_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents QuantDiasManterLancEntrada_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents RecCredCcEmCaixa_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ApresNoRelCredCC_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ModeloCupom_ComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ImpedirLancSemEstoque_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AlterarTxServTransf_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ApresQuadroContasOA_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ApresResumoReceb_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LimiteTroco_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MascaraQuantidade_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ExigirSenhaExcluirProd_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents UsarCodBarraProd_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ConfigQuadro_Button As System.Windows.Forms.Button
    Friend WithEvents LiberarLarguraForm_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PrintModoVB6_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SaltarFocoQuantidade_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EditarTaxaServico_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents NomeCtaDesativada_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents AlterarNomeCtaDesativada_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LimiteDesativarCtas_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents DesativarCtaNoEncerramento_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowMsgPedidoNaoEnviado_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExigirSenhaAlterarProd_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AcumularPedidos_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ModeloPedido_ComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TempoRefrescarComanda_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label

End Class
