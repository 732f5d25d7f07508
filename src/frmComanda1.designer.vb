Partial Class frmComanda1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComanda1))
        Me.CodigoProduto_TextBox = New System.Windows.Forms.TextBox()
        Me.CodigoProduto_Label = New System.Windows.Forms.Label()
        Me.Produto_Label = New System.Windows.Forms.Label()
        Me.PesquisaProduto_TextBox = New System.Windows.Forms.TextBox()
        Me.Quantidade_TextBox = New System.Windows.Forms.TextBox()
        Me.Quantidade_Label = New System.Windows.Forms.Label()
        Me.Preco_TextBox = New System.Windows.Forms.TextBox()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Incluir_Button = New System.Windows.Forms.Button()
        Me.Sair_Button = New System.Windows.Forms.Button()
        Me.PesquisaProdutos_Button = New System.Windows.Forms.Button()
        Me.ValorProduto_Label = New System.Windows.Forms.Label()
        Me.Label_Unidade = New System.Windows.Forms.Label()
        Me.SomaConta_Label = New System.Windows.Forms.Label()
        Me.TotalServico_Label = New System.Windows.Forms.Label()
        Me.TotalConta_Label = New System.Windows.Forms.Label()
        Me.Hide_Button = New System.Windows.Forms.Label()
        Me.Enter_Button = New System.Windows.Forms.Label()
        Me.Clear_Button = New System.Windows.Forms.Label()
        Me.BackSpace_Button = New System.Windows.Forms.Label()
        Me.Salva_Button = New System.Windows.Forms.Button()
        Me.Cancela_Button = New System.Windows.Forms.Button()
        Me.HoraInclusao_Label = New System.Windows.Forms.Label()
        Me.NomeGarcom_Label = New System.Windows.Forms.Label()
        Me.NumeroCupom_Label = New System.Windows.Forms.Label()
        Me.NomeConta_Label = New System.Windows.Forms.Label()
        Me.TaxaServico_TextBox = New System.Windows.Forms.TextBox()
        Me.Unid_Label = New System.Windows.Forms.Label()
        Me.TxServ_Label = New System.Windows.Forms.Label()
        Me.Produtos_ListView = New System.Windows.Forms.ListView()
        Me.Valor_Label = New System.Windows.Forms.Label()
        Me.Porcento_Label = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Salvar_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Cancelar_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Excluir_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Refrescar_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnviaPedidos_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Resumo_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Imprimir_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Transferir_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.EncerrarConta_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.Ajuda_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.Sair_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Hora_Label = New System.Windows.Forms.Label()
        Me.ModoAlteracao_Label = New System.Windows.Forms.Label()
        Me.Teclado_Panel = New System.Windows.Forms.Panel()
        Me.Button10 = New System.Windows.Forms.Label()
        Me.Button0 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label_Total = New System.Windows.Forms.Label()
        Me.Label_Servico = New System.Windows.Forms.Label()
        Me.Label_Soma = New System.Windows.Forms.Label()
        Me.Comanda_ListView = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Preço_Label = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Teclado_Panel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CodigoProduto_TextBox
        '
        Me.CodigoProduto_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CodigoProduto_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.CodigoProduto_TextBox, "CodigoProduto_TextBox")
        Me.CodigoProduto_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.CodigoProduto_TextBox.Name = "CodigoProduto_TextBox"
        Me.CodigoProduto_TextBox.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.CodigoProduto_TextBox, resources.GetString("CodigoProduto_TextBox.ToolTip"))
        '
        'CodigoProduto_Label
        '
        resources.ApplyResources(Me.CodigoProduto_Label, "CodigoProduto_Label")
        Me.CodigoProduto_Label.BackColor = System.Drawing.Color.Transparent
        Me.CodigoProduto_Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CodigoProduto_Label.Name = "CodigoProduto_Label"
        '
        'Produto_Label
        '
        resources.ApplyResources(Me.Produto_Label, "Produto_Label")
        Me.Produto_Label.BackColor = System.Drawing.Color.Transparent
        Me.Produto_Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Produto_Label.Name = "Produto_Label"
        '
        'PesquisaProduto_TextBox
        '
        Me.PesquisaProduto_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PesquisaProduto_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PesquisaProduto_TextBox, "PesquisaProduto_TextBox")
        Me.PesquisaProduto_TextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PesquisaProduto_TextBox.Name = "PesquisaProduto_TextBox"
        Me.PesquisaProduto_TextBox.TabStop = False
        Me.PesquisaProduto_TextBox.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.PesquisaProduto_TextBox, resources.GetString("PesquisaProduto_TextBox.ToolTip"))
        '
        'Quantidade_TextBox
        '
        Me.Quantidade_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Quantidade_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Quantidade_TextBox, "Quantidade_TextBox")
        Me.Quantidade_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Quantidade_TextBox.Name = "Quantidade_TextBox"
        Me.Quantidade_TextBox.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.Quantidade_TextBox, resources.GetString("Quantidade_TextBox.ToolTip"))
        '
        'Quantidade_Label
        '
        resources.ApplyResources(Me.Quantidade_Label, "Quantidade_Label")
        Me.Quantidade_Label.BackColor = System.Drawing.Color.Transparent
        Me.Quantidade_Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Quantidade_Label.Name = "Quantidade_Label"
        '
        'Preco_TextBox
        '
        Me.Preco_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Preco_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Preco_TextBox, "Preco_TextBox")
        Me.Preco_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.Preco_TextBox.Name = "Preco_TextBox"
        Me.Preco_TextBox.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.Preco_TextBox, resources.GetString("Preco_TextBox.ToolTip"))
        '
        'VScrollBar1
        '
        resources.ApplyResources(Me.VScrollBar1, "VScrollBar1")
        Me.VScrollBar1.Maximum = 2000
        Me.VScrollBar1.Minimum = 1
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.ToolTip1.SetToolTip(Me.VScrollBar1, resources.GetString("VScrollBar1.ToolTip"))
        Me.VScrollBar1.Value = 1000
        '
        'Incluir_Button
        '
        Me.Incluir_Button.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.Incluir_Button, "Incluir_Button")
        Me.Incluir_Button.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Incluir_Button.Name = "Incluir_Button"
        Me.Incluir_Button.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Incluir_Button, resources.GetString("Incluir_Button.ToolTip"))
        Me.Incluir_Button.UseVisualStyleBackColor = False
        '
        'Sair_Button
        '
        Me.Sair_Button.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.Sair_Button, "Sair_Button")
        Me.Sair_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Sair_Button.Name = "Sair_Button"
        Me.Sair_Button.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Sair_Button, resources.GetString("Sair_Button.ToolTip"))
        Me.Sair_Button.UseVisualStyleBackColor = False
        '
        'PesquisaProdutos_Button
        '
        resources.ApplyResources(Me.PesquisaProdutos_Button, "PesquisaProdutos_Button")
        Me.PesquisaProdutos_Button.Name = "PesquisaProdutos_Button"
        Me.PesquisaProdutos_Button.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PesquisaProdutos_Button, resources.GetString("PesquisaProdutos_Button.ToolTip"))
        Me.PesquisaProdutos_Button.UseVisualStyleBackColor = True
        '
        'ValorProduto_Label
        '
        Me.ValorProduto_Label.BackColor = System.Drawing.SystemColors.Window
        Me.ValorProduto_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ValorProduto_Label, "ValorProduto_Label")
        Me.ValorProduto_Label.ForeColor = System.Drawing.Color.Maroon
        Me.ValorProduto_Label.Name = "ValorProduto_Label"
        Me.ToolTip1.SetToolTip(Me.ValorProduto_Label, resources.GetString("ValorProduto_Label.ToolTip"))
        '
        'Label_Unidade
        '
        Me.Label_Unidade.BackColor = System.Drawing.SystemColors.Window
        Me.Label_Unidade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label_Unidade, "Label_Unidade")
        Me.Label_Unidade.ForeColor = System.Drawing.Color.Maroon
        Me.Label_Unidade.Name = "Label_Unidade"
        Me.ToolTip1.SetToolTip(Me.Label_Unidade, resources.GetString("Label_Unidade.ToolTip"))
        '
        'SomaConta_Label
        '
        Me.SomaConta_Label.BackColor = System.Drawing.SystemColors.Window
        Me.SomaConta_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.SomaConta_Label, "SomaConta_Label")
        Me.SomaConta_Label.ForeColor = System.Drawing.Color.Maroon
        Me.SomaConta_Label.Name = "SomaConta_Label"
        Me.ToolTip1.SetToolTip(Me.SomaConta_Label, resources.GetString("SomaConta_Label.ToolTip"))
        '
        'TotalServico_Label
        '
        Me.TotalServico_Label.BackColor = System.Drawing.SystemColors.Window
        Me.TotalServico_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TotalServico_Label, "TotalServico_Label")
        Me.TotalServico_Label.ForeColor = System.Drawing.Color.Maroon
        Me.TotalServico_Label.Name = "TotalServico_Label"
        Me.ToolTip1.SetToolTip(Me.TotalServico_Label, resources.GetString("TotalServico_Label.ToolTip"))
        '
        'TotalConta_Label
        '
        Me.TotalConta_Label.BackColor = System.Drawing.SystemColors.Window
        Me.TotalConta_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TotalConta_Label, "TotalConta_Label")
        Me.TotalConta_Label.ForeColor = System.Drawing.Color.Maroon
        Me.TotalConta_Label.Name = "TotalConta_Label"
        Me.ToolTip1.SetToolTip(Me.TotalConta_Label, resources.GetString("TotalConta_Label.ToolTip"))
        '
        'Hide_Button
        '
        Me.Hide_Button.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Hide_Button.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Hide_Button, "Hide_Button")
        Me.Hide_Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Hide_Button.Name = "Hide_Button"
        Me.ToolTip1.SetToolTip(Me.Hide_Button, resources.GetString("Hide_Button.ToolTip"))
        '
        'Enter_Button
        '
        Me.Enter_Button.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Enter_Button.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Enter_Button, "Enter_Button")
        Me.Enter_Button.Name = "Enter_Button"
        Me.ToolTip1.SetToolTip(Me.Enter_Button, resources.GetString("Enter_Button.ToolTip"))
        '
        'Clear_Button
        '
        Me.Clear_Button.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Clear_Button.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Clear_Button, "Clear_Button")
        Me.Clear_Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Clear_Button.Name = "Clear_Button"
        Me.ToolTip1.SetToolTip(Me.Clear_Button, resources.GetString("Clear_Button.ToolTip"))
        '
        'BackSpace_Button
        '
        Me.BackSpace_Button.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackSpace_Button.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.BackSpace_Button, "BackSpace_Button")
        Me.BackSpace_Button.Name = "BackSpace_Button"
        Me.ToolTip1.SetToolTip(Me.BackSpace_Button, resources.GetString("BackSpace_Button.ToolTip"))
        '
        'Salva_Button
        '
        Me.Salva_Button.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.Salva_Button, "Salva_Button")
        Me.Salva_Button.ForeColor = System.Drawing.Color.Blue
        Me.Salva_Button.Name = "Salva_Button"
        Me.Salva_Button.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.Salva_Button, resources.GetString("Salva_Button.ToolTip"))
        Me.Salva_Button.UseVisualStyleBackColor = False
        '
        'Cancela_Button
        '
        Me.Cancela_Button.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.Cancela_Button, "Cancela_Button")
        Me.Cancela_Button.ForeColor = System.Drawing.Color.Red
        Me.Cancela_Button.Name = "Cancela_Button"
        Me.Cancela_Button.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Cancela_Button, resources.GetString("Cancela_Button.ToolTip"))
        Me.Cancela_Button.UseVisualStyleBackColor = False
        '
        'HoraInclusao_Label
        '
        Me.HoraInclusao_Label.BackColor = System.Drawing.SystemColors.Window
        Me.HoraInclusao_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.HoraInclusao_Label, "HoraInclusao_Label")
        Me.HoraInclusao_Label.ForeColor = System.Drawing.Color.Maroon
        Me.HoraInclusao_Label.Name = "HoraInclusao_Label"
        Me.ToolTip1.SetToolTip(Me.HoraInclusao_Label, resources.GetString("HoraInclusao_Label.ToolTip"))
        '
        'NomeGarcom_Label
        '
        resources.ApplyResources(Me.NomeGarcom_Label, "NomeGarcom_Label")
        Me.NomeGarcom_Label.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NomeGarcom_Label.ForeColor = System.Drawing.Color.Maroon
        Me.NomeGarcom_Label.Name = "NomeGarcom_Label"
        Me.ToolTip1.SetToolTip(Me.NomeGarcom_Label, resources.GetString("NomeGarcom_Label.ToolTip"))
        '
        'NumeroCupom_Label
        '
        resources.ApplyResources(Me.NumeroCupom_Label, "NumeroCupom_Label")
        Me.NumeroCupom_Label.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NumeroCupom_Label.ForeColor = System.Drawing.Color.Maroon
        Me.NumeroCupom_Label.Name = "NumeroCupom_Label"
        Me.ToolTip1.SetToolTip(Me.NumeroCupom_Label, resources.GetString("NumeroCupom_Label.ToolTip"))
        '
        'NomeConta_Label
        '
        resources.ApplyResources(Me.NomeConta_Label, "NomeConta_Label")
        Me.NomeConta_Label.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NomeConta_Label.ForeColor = System.Drawing.Color.Maroon
        Me.NomeConta_Label.Name = "NomeConta_Label"
        Me.ToolTip1.SetToolTip(Me.NomeConta_Label, resources.GetString("NomeConta_Label.ToolTip"))
        '
        'TaxaServico_TextBox
        '
        Me.TaxaServico_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.TaxaServico_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TaxaServico_TextBox, "TaxaServico_TextBox")
        Me.TaxaServico_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.TaxaServico_TextBox.Name = "TaxaServico_TextBox"
        Me.TaxaServico_TextBox.TabStop = False
        Me.TaxaServico_TextBox.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.TaxaServico_TextBox, resources.GetString("TaxaServico_TextBox.ToolTip"))
        '
        'Unid_Label
        '
        resources.ApplyResources(Me.Unid_Label, "Unid_Label")
        Me.Unid_Label.BackColor = System.Drawing.Color.Transparent
        Me.Unid_Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Unid_Label.Name = "Unid_Label"
        Me.ToolTip1.SetToolTip(Me.Unid_Label, resources.GetString("Unid_Label.ToolTip"))
        '
        'TxServ_Label
        '
        resources.ApplyResources(Me.TxServ_Label, "TxServ_Label")
        Me.TxServ_Label.BackColor = System.Drawing.Color.Transparent
        Me.TxServ_Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxServ_Label.Name = "TxServ_Label"
        '
        'Produtos_ListView
        '
        Me.Produtos_ListView.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Produtos_ListView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Produtos_ListView, "Produtos_ListView")
        Me.Produtos_ListView.HideSelection = False
        Me.Produtos_ListView.MultiSelect = False
        Me.Produtos_ListView.Name = "Produtos_ListView"
        Me.Produtos_ListView.UseCompatibleStateImageBehavior = False
        Me.Produtos_ListView.View = System.Windows.Forms.View.List
        '
        'Valor_Label
        '
        resources.ApplyResources(Me.Valor_Label, "Valor_Label")
        Me.Valor_Label.BackColor = System.Drawing.Color.Transparent
        Me.Valor_Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Valor_Label.Name = "Valor_Label"
        '
        'Porcento_Label
        '
        resources.ApplyResources(Me.Porcento_Label, "Porcento_Label")
        Me.Porcento_Label.BackColor = System.Drawing.Color.Transparent
        Me.Porcento_Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Porcento_Label.Name = "Porcento_Label"
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(72, 64)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.Salvar_ToolStripButton, Me.ToolStripSeparator2, Me.Cancelar_ToolStripButton, Me.ToolStripSeparator3, Me.Excluir_ToolStripButton, Me.ToolStripSeparator4, Me.ToolStripLabel3, Me.ToolStripSeparator5, Me.Refrescar_ToolStripButton, Me.ToolStripSeparator6, Me.EnviaPedidos_ToolStripButton, Me.ToolStripSeparator7, Me.Resumo_ToolStripButton, Me.ToolStripSeparator8, Me.Imprimir_ToolStripButton, Me.ToolStripSeparator9, Me.Transferir_ToolStripButton, Me.ToolStripSeparator10, Me.EncerrarConta_ToolStripButton, Me.ToolStripSeparator11, Me.Ajuda_ToolStripButton, Me.ToolStripSeparator12, Me.ToolStripLabel1, Me.ToolStripSeparator13, Me.Sair_ToolStripButton})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.TabStop = True
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'Salvar_ToolStripButton
        '
        Me.Salvar_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Salvar_ToolStripButton, "Salvar_ToolStripButton")
        Me.Salvar_ToolStripButton.Name = "Salvar_ToolStripButton"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'Cancelar_ToolStripButton
        '
        Me.Cancelar_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Cancelar_ToolStripButton, "Cancelar_ToolStripButton")
        Me.Cancelar_ToolStripButton.Name = "Cancelar_ToolStripButton"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'Excluir_ToolStripButton
        '
        Me.Excluir_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Excluir_ToolStripButton, "Excluir_ToolStripButton")
        Me.Excluir_ToolStripButton.Name = "Excluir_ToolStripButton"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'Refrescar_ToolStripButton
        '
        Me.Refrescar_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Refrescar_ToolStripButton, "Refrescar_ToolStripButton")
        Me.Refrescar_ToolStripButton.Name = "Refrescar_ToolStripButton"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'EnviaPedidos_ToolStripButton
        '
        Me.EnviaPedidos_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.EnviaPedidos_ToolStripButton, "EnviaPedidos_ToolStripButton")
        Me.EnviaPedidos_ToolStripButton.Name = "EnviaPedidos_ToolStripButton"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'Resumo_ToolStripButton
        '
        Me.Resumo_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Resumo_ToolStripButton, "Resumo_ToolStripButton")
        Me.Resumo_ToolStripButton.Name = "Resumo_ToolStripButton"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'Imprimir_ToolStripButton
        '
        Me.Imprimir_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Imprimir_ToolStripButton, "Imprimir_ToolStripButton")
        Me.Imprimir_ToolStripButton.Name = "Imprimir_ToolStripButton"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'Transferir_ToolStripButton
        '
        Me.Transferir_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Transferir_ToolStripButton, "Transferir_ToolStripButton")
        Me.Transferir_ToolStripButton.Name = "Transferir_ToolStripButton"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'EncerrarConta_ToolStripButton
        '
        Me.EncerrarConta_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.EncerrarConta_ToolStripButton, "EncerrarConta_ToolStripButton")
        Me.EncerrarConta_ToolStripButton.Name = "EncerrarConta_ToolStripButton"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'Ajuda_ToolStripButton
        '
        Me.Ajuda_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Ajuda_ToolStripButton, "Ajuda_ToolStripButton")
        Me.Ajuda_ToolStripButton.Name = "Ajuda_ToolStripButton"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'Sair_ToolStripButton
        '
        Me.Sair_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Sair_ToolStripButton, "Sair_ToolStripButton")
        Me.Sair_ToolStripButton.Name = "Sair_ToolStripButton"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TaxaServico_TextBox)
        Me.GroupBox1.Controls.Add(Me.Hora_Label)
        Me.GroupBox1.Controls.Add(Me.HoraInclusao_Label)
        Me.GroupBox1.Controls.Add(Me.Sair_Button)
        Me.GroupBox1.Controls.Add(Me.Incluir_Button)
        Me.GroupBox1.Controls.Add(Me.ModoAlteracao_Label)
        Me.GroupBox1.Controls.Add(Me.Cancela_Button)
        Me.GroupBox1.Controls.Add(Me.Salva_Button)
        Me.GroupBox1.Controls.Add(Me.Teclado_Panel)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Controls.Add(Me.Unid_Label)
        Me.GroupBox1.Controls.Add(Me.Label_Unidade)
        Me.GroupBox1.Controls.Add(Me.ValorProduto_Label)
        Me.GroupBox1.Controls.Add(Me.Comanda_ListView)
        Me.GroupBox1.Controls.Add(Me.CodigoProduto_Label)
        Me.GroupBox1.Controls.Add(Me.PesquisaProduto_TextBox)
        Me.GroupBox1.Controls.Add(Me.Produto_Label)
        Me.GroupBox1.Controls.Add(Me.Porcento_Label)
        Me.GroupBox1.Controls.Add(Me.CodigoProduto_TextBox)
        Me.GroupBox1.Controls.Add(Me.PesquisaProdutos_Button)
        Me.GroupBox1.Controls.Add(Me.Valor_Label)
        Me.GroupBox1.Controls.Add(Me.Quantidade_Label)
        Me.GroupBox1.Controls.Add(Me.Produtos_ListView)
        Me.GroupBox1.Controls.Add(Me.Quantidade_TextBox)
        Me.GroupBox1.Controls.Add(Me.Preço_Label)
        Me.GroupBox1.Controls.Add(Me.TxServ_Label)
        Me.GroupBox1.Controls.Add(Me.Preco_TextBox)
        Me.GroupBox1.Controls.Add(Me.VScrollBar1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Hora_Label
        '
        resources.ApplyResources(Me.Hora_Label, "Hora_Label")
        Me.Hora_Label.BackColor = System.Drawing.Color.Transparent
        Me.Hora_Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Hora_Label.Name = "Hora_Label"
        '
        'ModoAlteracao_Label
        '
        Me.ModoAlteracao_Label.BackColor = System.Drawing.Color.Yellow
        Me.ModoAlteracao_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ModoAlteracao_Label, "ModoAlteracao_Label")
        Me.ModoAlteracao_Label.ForeColor = System.Drawing.Color.Blue
        Me.ModoAlteracao_Label.Name = "ModoAlteracao_Label"
        '
        'Teclado_Panel
        '
        Me.Teclado_Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Teclado_Panel.Controls.Add(Me.Hide_Button)
        Me.Teclado_Panel.Controls.Add(Me.Enter_Button)
        Me.Teclado_Panel.Controls.Add(Me.Button10)
        Me.Teclado_Panel.Controls.Add(Me.Button0)
        Me.Teclado_Panel.Controls.Add(Me.Button9)
        Me.Teclado_Panel.Controls.Add(Me.Button8)
        Me.Teclado_Panel.Controls.Add(Me.Button7)
        Me.Teclado_Panel.Controls.Add(Me.Clear_Button)
        Me.Teclado_Panel.Controls.Add(Me.Button6)
        Me.Teclado_Panel.Controls.Add(Me.Button5)
        Me.Teclado_Panel.Controls.Add(Me.Button4)
        Me.Teclado_Panel.Controls.Add(Me.BackSpace_Button)
        Me.Teclado_Panel.Controls.Add(Me.Button3)
        Me.Teclado_Panel.Controls.Add(Me.Button2)
        Me.Teclado_Panel.Controls.Add(Me.Button1)
        resources.ApplyResources(Me.Teclado_Panel, "Teclado_Panel")
        Me.Teclado_Panel.Name = "Teclado_Panel"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.Name = "Button10"
        Me.Button10.Tag = ","
        '
        'Button0
        '
        Me.Button0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button0, "Button0")
        Me.Button0.Name = "Button0"
        Me.Button0.Tag = "0"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.Name = "Button9"
        Me.Button9.Tag = "9"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Name = "Button8"
        Me.Button8.Tag = "8"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Name = "Button7"
        Me.Button7.Tag = "7"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        Me.Button6.Tag = "6"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        Me.Button5.Tag = "5"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.Tag = "4"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.Tag = "3"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.Tag = "2"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.Tag = "1"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Total, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TotalServico_Label, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SomaConta_Label, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Servico, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Soma, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TotalConta_Label, 5, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Label_Total
        '
        Me.Label_Total.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Total, "Label_Total")
        Me.Label_Total.ForeColor = System.Drawing.Color.Navy
        Me.Label_Total.Name = "Label_Total"
        '
        'Label_Servico
        '
        Me.Label_Servico.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Servico, "Label_Servico")
        Me.Label_Servico.ForeColor = System.Drawing.Color.Navy
        Me.Label_Servico.Name = "Label_Servico"
        '
        'Label_Soma
        '
        Me.Label_Soma.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Soma, "Label_Soma")
        Me.Label_Soma.ForeColor = System.Drawing.Color.Navy
        Me.Label_Soma.Name = "Label_Soma"
        '
        'Comanda_ListView
        '
        Me.Comanda_ListView.AllowDrop = True
        Me.Comanda_ListView.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Comanda_ListView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Comanda_ListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        resources.ApplyResources(Me.Comanda_ListView, "Comanda_ListView")
        Me.Comanda_ListView.FullRowSelect = True
        Me.Comanda_ListView.MultiSelect = False
        Me.Comanda_ListView.Name = "Comanda_ListView"
        Me.Comanda_ListView.Tag = "0"
        Me.Comanda_ListView.UseCompatibleStateImageBehavior = False
        Me.Comanda_ListView.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'Preço_Label
        '
        resources.ApplyResources(Me.Preço_Label, "Preço_Label")
        Me.Preço_Label.BackColor = System.Drawing.Color.Transparent
        Me.Preço_Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Preço_Label.Name = "Preço_Label"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.NomeGarcom_Label, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.NumeroCupom_Label, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.NomeConta_Label, 0, 0)
        Me.TableLayoutPanel2.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        Me.Timer1.Tag = "0"
        '
        'Timer2
        '
        Me.Timer2.Interval = 30000
        Me.Timer2.Tag = "0"
        '
        'Timer3
        '
        Me.Timer3.Interval = 5000
        '
        'frmComanda1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmComanda1"
        Me.Tag = "0"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Teclado_Panel.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
