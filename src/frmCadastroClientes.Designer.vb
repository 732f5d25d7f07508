<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroClientes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroClientes))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.MaxListViewButton = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PesquisaTextBox = New System.Windows.Forms.TextBox()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCancela = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorRefresca = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPrint1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorBusca = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Codigo = New System.Windows.Forms.TextBox()
        Me.Obs = New System.Windows.Forms.TextBox()
        Me.Celular = New System.Windows.Forms.TextBox()
        Me.Telefone = New System.Windows.Forms.TextBox()
        Me.PessoaJuridicaCheckBox = New System.Windows.Forms.CheckBox()
        Me.EMail = New System.Windows.Forms.TextBox()
        Me.CEP = New System.Windows.Forms.TextBox()
        Me.UF = New System.Windows.Forms.TextBox()
        Me.Bairro = New System.Windows.Forms.TextBox()
        Me.Endereco = New System.Windows.Forms.TextBox()
        Me.TaxaEntrega = New System.Windows.Forms.TextBox()
        Me.CNPJ_CPF = New System.Windows.Forms.TextBox()
        Me.TaxaServico = New System.Windows.Forms.TextBox()
        Me.Municipio = New System.Windows.Forms.TextBox()
        Me.CI = New System.Windows.Forms.TextBox()
        Me.Nome = New System.Windows.Forms.TextBox()
        Me.Label_CPF = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label_CI = New System.Windows.Forms.Label()
        Me.Label_TaxaServico = New System.Windows.Forms.Label()
        Me.Label_Obs = New System.Windows.Forms.Label()
        Me.Label_TelefoneMovel = New System.Windows.Forms.Label()
        Me.Label_TelefoneFixo = New System.Windows.Forms.Label()
        Me.Label_Email = New System.Windows.Forms.Label()
        Me.Label_CEP = New System.Windows.Forms.Label()
        Me.Label_UF = New System.Windows.Forms.Label()
        Me.Label_Municipio = New System.Windows.Forms.Label()
        Me.Label_Bairro = New System.Windows.Forms.Label()
        Me.Label_Endereco = New System.Windows.Forms.Label()
        Me.Label_TaxaEntrega = New System.Windows.Forms.Label()
        Me.Label_Nome = New System.Windows.Forms.Label()
        Me.Label_Codigo = New System.Windows.Forms.Label()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.ListView1)
        Me.GroupBox1.Controls.Add(Me.MaxListViewButton)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.PesquisaTextBox)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ListView1
        '
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'MaxListViewButton
        '
        Me.MaxListViewButton.Image = My.Resources.Resources.MaxListView_verde
        resources.ApplyResources(Me.MaxListViewButton, "MaxListViewButton")
        Me.MaxListViewButton.Name = "MaxListViewButton"
        Me.ToolTip1.SetToolTip(Me.MaxListViewButton, resources.GetString("MaxListViewButton.ToolTip"))
        Me.MaxListViewButton.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Busca
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'PesquisaTextBox
        '
        Me.PesquisaTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PesquisaTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PesquisaTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.PesquisaTextBox, "PesquisaTextBox")
        Me.PesquisaTextBox.ForeColor = System.Drawing.Color.Navy
        Me.PesquisaTextBox.Name = "PesquisaTextBox"
        Me.ToolTip1.SetToolTip(Me.PesquisaTextBox, resources.GetString("PesquisaTextBox.ToolTip"))
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BackColor = System.Drawing.Color.Silver
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.toolStripSeparator1, Me.BindingNavigatorDeleteItem, Me.toolStripSeparator2, Me.BindingNavigatorSaveItem, Me.BindingNavigatorCancela, Me.ToolStripSeparator3, Me.BindingNavigatorRefresca, Me.ToolStripSeparator4, Me.BindingNavigatorPrint1, Me.ToolStripSeparator5, Me.BindingNavigatorHelp, Me.ToolStripSeparator6, Me.BindingNavigatorBusca, Me.ToolStripSeparator7, Me.BindingNavigatorSair})
        resources.ApplyResources(Me.BindingNavigator1, "BindingNavigator1")
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Me.BindingNavigatorPositionItem
        Me.BindingNavigator1.TabStop = True
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        resources.ApplyResources(Me.BindingNavigatorCountItem, "BindingNavigatorCountItem")
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = My.Resources.Resources.MoveFirst
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        resources.ApplyResources(Me.BindingNavigatorMoveFirstItem, "BindingNavigatorMoveFirstItem")
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = My.Resources.Resources.MovePrevious
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        resources.ApplyResources(Me.BindingNavigatorMovePreviousItem, "BindingNavigatorMovePreviousItem")
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        resources.ApplyResources(Me.BindingNavigatorSeparator, "BindingNavigatorSeparator")
        '
        'BindingNavigatorPositionItem
        '
        resources.ApplyResources(Me.BindingNavigatorPositionItem, "BindingNavigatorPositionItem")
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        resources.ApplyResources(Me.BindingNavigatorSeparator1, "BindingNavigatorSeparator1")
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = My.Resources.Resources.MoveNext
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        resources.ApplyResources(Me.BindingNavigatorMoveNextItem, "BindingNavigatorMoveNextItem")
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = My.Resources.Resources.MoveLast
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        resources.ApplyResources(Me.BindingNavigatorMoveLastItem, "BindingNavigatorMoveLastItem")
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        resources.ApplyResources(Me.BindingNavigatorSeparator2, "BindingNavigatorSeparator2")
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.Image = My.Resources.Resources.AddNew
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        resources.ApplyResources(Me.BindingNavigatorAddNewItem, "BindingNavigatorAddNewItem")
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        resources.ApplyResources(Me.toolStripSeparator1, "toolStripSeparator1")
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = My.Resources.Resources.Delete
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        resources.ApplyResources(Me.BindingNavigatorDeleteItem, "BindingNavigatorDeleteItem")
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        resources.ApplyResources(Me.toolStripSeparator2, "toolStripSeparator2")
        '
        'BindingNavigatorSaveItem
        '
        Me.BindingNavigatorSaveItem.Image = My.Resources.Resources.Salva
        Me.BindingNavigatorSaveItem.Name = "BindingNavigatorSaveItem"
        resources.ApplyResources(Me.BindingNavigatorSaveItem, "BindingNavigatorSaveItem")
        '
        'BindingNavigatorCancela
        '
        Me.BindingNavigatorCancela.Image = My.Resources.Resources.Cancela
        resources.ApplyResources(Me.BindingNavigatorCancela, "BindingNavigatorCancela")
        Me.BindingNavigatorCancela.Name = "BindingNavigatorCancela"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'BindingNavigatorRefresca
        '
        Me.BindingNavigatorRefresca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorRefresca.Image = My.Resources.Resources.Refresca
        resources.ApplyResources(Me.BindingNavigatorRefresca, "BindingNavigatorRefresca")
        Me.BindingNavigatorRefresca.Name = "BindingNavigatorRefresca"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'BindingNavigatorPrint1
        '
        Me.BindingNavigatorPrint1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorPrint1.Image = My.Resources.Resources.Print2
        resources.ApplyResources(Me.BindingNavigatorPrint1, "BindingNavigatorPrint1")
        Me.BindingNavigatorPrint1.Name = "BindingNavigatorPrint1"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'BindingNavigatorHelp
        '
        Me.BindingNavigatorHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorHelp.Image = My.Resources.Resources.Help2
        resources.ApplyResources(Me.BindingNavigatorHelp, "BindingNavigatorHelp")
        Me.BindingNavigatorHelp.Name = "BindingNavigatorHelp"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'BindingNavigatorBusca
        '
        Me.BindingNavigatorBusca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorBusca.Image = My.Resources.Resources.Busca
        resources.ApplyResources(Me.BindingNavigatorBusca, "BindingNavigatorBusca")
        Me.BindingNavigatorBusca.Name = "BindingNavigatorBusca"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'BindingNavigatorSair
        '
        resources.ApplyResources(Me.BindingNavigatorSair, "BindingNavigatorSair")
        Me.BindingNavigatorSair.ForeColor = System.Drawing.Color.MediumBlue
        Me.BindingNavigatorSair.Image = My.Resources.Resources.Sair
        Me.BindingNavigatorSair.Name = "BindingNavigatorSair"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 150
        '
        'Codigo
        '
        Me.Codigo.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo, "Codigo")
        Me.Codigo.ForeColor = System.Drawing.Color.Navy
        Me.Codigo.Name = "Codigo"
        Me.Codigo.Tag = "INI"
        Me.ToolTip1.SetToolTip(Me.Codigo, resources.GetString("Codigo.ToolTip"))
        '
        'Obs
        '
        Me.Obs.BackColor = System.Drawing.SystemColors.Window
        Me.Obs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obs.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Obs, "Obs")
        Me.Obs.ForeColor = System.Drawing.Color.Navy
        Me.Obs.Name = "Obs"
        Me.Obs.Tag = "FIM"
        Me.ToolTip1.SetToolTip(Me.Obs, resources.GetString("Obs.ToolTip"))
        '
        'Celular
        '
        Me.Celular.BackColor = System.Drawing.SystemColors.Window
        Me.Celular.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Celular.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Celular, "Celular")
        Me.Celular.ForeColor = System.Drawing.Color.Navy
        Me.Celular.Name = "Celular"
        Me.ToolTip1.SetToolTip(Me.Celular, resources.GetString("Celular.ToolTip"))
        '
        'Telefone
        '
        Me.Telefone.BackColor = System.Drawing.SystemColors.Window
        Me.Telefone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Telefone.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Telefone, "Telefone")
        Me.Telefone.ForeColor = System.Drawing.Color.Navy
        Me.Telefone.Name = "Telefone"
        Me.ToolTip1.SetToolTip(Me.Telefone, resources.GetString("Telefone.ToolTip"))
        '
        'PessoaJuridicaCheckBox
        '
        resources.ApplyResources(Me.PessoaJuridicaCheckBox, "PessoaJuridicaCheckBox")
        Me.PessoaJuridicaCheckBox.Name = "PessoaJuridicaCheckBox"
        Me.ToolTip1.SetToolTip(Me.PessoaJuridicaCheckBox, resources.GetString("PessoaJuridicaCheckBox.ToolTip"))
        Me.PessoaJuridicaCheckBox.UseVisualStyleBackColor = True
        '
        'EMail
        '
        Me.EMail.BackColor = System.Drawing.SystemColors.Window
        Me.EMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EMail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.EMail.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.EMail, "EMail")
        Me.EMail.ForeColor = System.Drawing.Color.Navy
        Me.EMail.Name = "EMail"
        Me.ToolTip1.SetToolTip(Me.EMail, resources.GetString("EMail.ToolTip"))
        '
        'CEP
        '
        Me.CEP.BackColor = System.Drawing.SystemColors.Window
        Me.CEP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CEP.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.CEP, "CEP")
        Me.CEP.ForeColor = System.Drawing.Color.Navy
        Me.CEP.Name = "CEP"
        Me.ToolTip1.SetToolTip(Me.CEP, resources.GetString("CEP.ToolTip"))
        '
        'UF
        '
        Me.UF.BackColor = System.Drawing.SystemColors.Window
        Me.UF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.UF.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.UF, "UF")
        Me.UF.ForeColor = System.Drawing.Color.Navy
        Me.UF.Name = "UF"
        Me.ToolTip1.SetToolTip(Me.UF, resources.GetString("UF.ToolTip"))
        '
        'Bairro
        '
        Me.Bairro.BackColor = System.Drawing.SystemColors.Window
        Me.Bairro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bairro.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Bairro, "Bairro")
        Me.Bairro.ForeColor = System.Drawing.Color.Navy
        Me.Bairro.Name = "Bairro"
        Me.ToolTip1.SetToolTip(Me.Bairro, resources.GetString("Bairro.ToolTip"))
        '
        'Endereco
        '
        Me.Endereco.BackColor = System.Drawing.SystemColors.Window
        Me.Endereco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Endereco.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Endereco, "Endereco")
        Me.Endereco.ForeColor = System.Drawing.Color.Navy
        Me.Endereco.Name = "Endereco"
        Me.ToolTip1.SetToolTip(Me.Endereco, resources.GetString("Endereco.ToolTip"))
        '
        'TaxaEntrega
        '
        Me.TaxaEntrega.BackColor = System.Drawing.SystemColors.Window
        Me.TaxaEntrega.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TaxaEntrega.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TaxaEntrega, "TaxaEntrega")
        Me.TaxaEntrega.ForeColor = System.Drawing.Color.Navy
        Me.TaxaEntrega.Name = "TaxaEntrega"
        Me.TaxaEntrega.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.TaxaEntrega, resources.GetString("TaxaEntrega.ToolTip"))
        '
        'CNPJ_CPF
        '
        Me.CNPJ_CPF.BackColor = System.Drawing.SystemColors.Window
        Me.CNPJ_CPF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNPJ_CPF.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.CNPJ_CPF, "CNPJ_CPF")
        Me.CNPJ_CPF.ForeColor = System.Drawing.Color.Navy
        Me.CNPJ_CPF.Name = "CNPJ_CPF"
        Me.ToolTip1.SetToolTip(Me.CNPJ_CPF, resources.GetString("CNPJ_CPF.ToolTip"))
        '
        'TaxaServico
        '
        Me.TaxaServico.BackColor = System.Drawing.SystemColors.Window
        Me.TaxaServico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TaxaServico.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TaxaServico, "TaxaServico")
        Me.TaxaServico.ForeColor = System.Drawing.Color.Navy
        Me.TaxaServico.Name = "TaxaServico"
        Me.ToolTip1.SetToolTip(Me.TaxaServico, resources.GetString("TaxaServico.ToolTip"))
        '
        'Municipio
        '
        Me.Municipio.BackColor = System.Drawing.SystemColors.Window
        Me.Municipio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Municipio.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Municipio, "Municipio")
        Me.Municipio.ForeColor = System.Drawing.Color.Navy
        Me.Municipio.Name = "Municipio"
        Me.ToolTip1.SetToolTip(Me.Municipio, resources.GetString("Municipio.ToolTip"))
        '
        'CI
        '
        Me.CI.BackColor = System.Drawing.SystemColors.Window
        Me.CI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CI.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.CI, "CI")
        Me.CI.ForeColor = System.Drawing.Color.Navy
        Me.CI.Name = "CI"
        Me.ToolTip1.SetToolTip(Me.CI, resources.GetString("CI.ToolTip"))
        '
        'Nome
        '
        Me.Nome.BackColor = System.Drawing.SystemColors.Window
        Me.Nome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Nome.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Nome, "Nome")
        Me.Nome.ForeColor = System.Drawing.Color.Navy
        Me.Nome.Name = "Nome"
        Me.ToolTip1.SetToolTip(Me.Nome, resources.GetString("Nome.ToolTip"))
        '
        'Label_CPF
        '
        resources.ApplyResources(Me.Label_CPF, "Label_CPF")
        Me.Label_CPF.BackColor = System.Drawing.SystemColors.Control
        Me.Label_CPF.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_CPF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_CPF.Name = "Label_CPF"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Nome)
        Me.Panel1.Controls.Add(Me.CI)
        Me.Panel1.Controls.Add(Me.Label_CI)
        Me.Panel1.Controls.Add(Me.Municipio)
        Me.Panel1.Controls.Add(Me.TaxaServico)
        Me.Panel1.Controls.Add(Me.Label_TaxaServico)
        Me.Panel1.Controls.Add(Me.Codigo)
        Me.Panel1.Controls.Add(Me.Obs)
        Me.Panel1.Controls.Add(Me.Label_Obs)
        Me.Panel1.Controls.Add(Me.Celular)
        Me.Panel1.Controls.Add(Me.Label_TelefoneMovel)
        Me.Panel1.Controls.Add(Me.Telefone)
        Me.Panel1.Controls.Add(Me.Label_TelefoneFixo)
        Me.Panel1.Controls.Add(Me.PessoaJuridicaCheckBox)
        Me.Panel1.Controls.Add(Me.EMail)
        Me.Panel1.Controls.Add(Me.Label_Email)
        Me.Panel1.Controls.Add(Me.CEP)
        Me.Panel1.Controls.Add(Me.Label_CEP)
        Me.Panel1.Controls.Add(Me.UF)
        Me.Panel1.Controls.Add(Me.Label_UF)
        Me.Panel1.Controls.Add(Me.Label_Municipio)
        Me.Panel1.Controls.Add(Me.Bairro)
        Me.Panel1.Controls.Add(Me.Label_Bairro)
        Me.Panel1.Controls.Add(Me.Endereco)
        Me.Panel1.Controls.Add(Me.Label_Endereco)
        Me.Panel1.Controls.Add(Me.TaxaEntrega)
        Me.Panel1.Controls.Add(Me.Label_TaxaEntrega)
        Me.Panel1.Controls.Add(Me.CNPJ_CPF)
        Me.Panel1.Controls.Add(Me.Label_CPF)
        Me.Panel1.Controls.Add(Me.Label_Nome)
        Me.Panel1.Controls.Add(Me.Label_Codigo)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Label_CI
        '
        resources.ApplyResources(Me.Label_CI, "Label_CI")
        Me.Label_CI.BackColor = System.Drawing.SystemColors.Control
        Me.Label_CI.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_CI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_CI.Name = "Label_CI"
        '
        'Label_TaxaServico
        '
        resources.ApplyResources(Me.Label_TaxaServico, "Label_TaxaServico")
        Me.Label_TaxaServico.BackColor = System.Drawing.SystemColors.Control
        Me.Label_TaxaServico.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_TaxaServico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TaxaServico.Name = "Label_TaxaServico"
        '
        'Label_Obs
        '
        resources.ApplyResources(Me.Label_Obs, "Label_Obs")
        Me.Label_Obs.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Obs.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Obs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Obs.Name = "Label_Obs"
        '
        'Label_TelefoneMovel
        '
        resources.ApplyResources(Me.Label_TelefoneMovel, "Label_TelefoneMovel")
        Me.Label_TelefoneMovel.BackColor = System.Drawing.SystemColors.Control
        Me.Label_TelefoneMovel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_TelefoneMovel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TelefoneMovel.Name = "Label_TelefoneMovel"
        '
        'Label_TelefoneFixo
        '
        resources.ApplyResources(Me.Label_TelefoneFixo, "Label_TelefoneFixo")
        Me.Label_TelefoneFixo.BackColor = System.Drawing.SystemColors.Control
        Me.Label_TelefoneFixo.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_TelefoneFixo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TelefoneFixo.Name = "Label_TelefoneFixo"
        '
        'Label_Email
        '
        resources.ApplyResources(Me.Label_Email, "Label_Email")
        Me.Label_Email.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Email.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Email.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Email.Name = "Label_Email"
        '
        'Label_CEP
        '
        resources.ApplyResources(Me.Label_CEP, "Label_CEP")
        Me.Label_CEP.BackColor = System.Drawing.SystemColors.Control
        Me.Label_CEP.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_CEP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_CEP.Name = "Label_CEP"
        '
        'Label_UF
        '
        resources.ApplyResources(Me.Label_UF, "Label_UF")
        Me.Label_UF.BackColor = System.Drawing.SystemColors.Control
        Me.Label_UF.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_UF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_UF.Name = "Label_UF"
        '
        'Label_Municipio
        '
        resources.ApplyResources(Me.Label_Municipio, "Label_Municipio")
        Me.Label_Municipio.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Municipio.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Municipio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Municipio.Name = "Label_Municipio"
        '
        'Label_Bairro
        '
        resources.ApplyResources(Me.Label_Bairro, "Label_Bairro")
        Me.Label_Bairro.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Bairro.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Bairro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Bairro.Name = "Label_Bairro"
        '
        'Label_Endereco
        '
        resources.ApplyResources(Me.Label_Endereco, "Label_Endereco")
        Me.Label_Endereco.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Endereco.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Endereco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Endereco.Name = "Label_Endereco"
        '
        'Label_TaxaEntrega
        '
        resources.ApplyResources(Me.Label_TaxaEntrega, "Label_TaxaEntrega")
        Me.Label_TaxaEntrega.BackColor = System.Drawing.SystemColors.Control
        Me.Label_TaxaEntrega.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_TaxaEntrega.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TaxaEntrega.Name = "Label_TaxaEntrega"
        '
        'Label_Nome
        '
        resources.ApplyResources(Me.Label_Nome, "Label_Nome")
        Me.Label_Nome.Name = "Label_Nome"
        '
        'Label_Codigo
        '
        resources.ApplyResources(Me.Label_Codigo, "Label_Codigo")
        Me.Label_Codigo.Name = "Label_Codigo"
        '
        'frmCadastroClientes
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadastroClientes"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents PesquisaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCancela As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorRefresca As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorBusca As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSair As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Codigo As System.Windows.Forms.TextBox
    Public WithEvents Obs As System.Windows.Forms.TextBox
    Public WithEvents Label_Obs As System.Windows.Forms.Label
    Public WithEvents Celular As System.Windows.Forms.TextBox
    Public WithEvents Label_TelefoneMovel As System.Windows.Forms.Label
    Public WithEvents Telefone As System.Windows.Forms.TextBox
    Public WithEvents Label_TelefoneFixo As System.Windows.Forms.Label
    Friend WithEvents PessoaJuridicaCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents EMail As System.Windows.Forms.TextBox
    Public WithEvents Label_Email As System.Windows.Forms.Label
    Public WithEvents CEP As System.Windows.Forms.TextBox
    Public WithEvents Label_CEP As System.Windows.Forms.Label
    Public WithEvents UF As System.Windows.Forms.TextBox
    Public WithEvents Label_UF As System.Windows.Forms.Label
    Public WithEvents Label_Municipio As System.Windows.Forms.Label
    Public WithEvents Bairro As System.Windows.Forms.TextBox
    Public WithEvents Label_Bairro As System.Windows.Forms.Label
    Public WithEvents Endereco As System.Windows.Forms.TextBox
    Public WithEvents Label_Endereco As System.Windows.Forms.Label
    Public WithEvents TaxaEntrega As System.Windows.Forms.TextBox
    Public WithEvents Label_TaxaEntrega As System.Windows.Forms.Label
    Public WithEvents CNPJ_CPF As System.Windows.Forms.TextBox
    Public WithEvents Label_CPF As System.Windows.Forms.Label
    Friend WithEvents Label_Nome As System.Windows.Forms.Label
    Friend WithEvents Label_Codigo As System.Windows.Forms.Label
    Friend WithEvents MaxListViewButton As System.Windows.Forms.Button
    Public WithEvents TaxaServico As System.Windows.Forms.TextBox
    Public WithEvents Label_TaxaServico As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Public WithEvents Municipio As System.Windows.Forms.TextBox
    Public WithEvents CI As System.Windows.Forms.TextBox
    Public WithEvents Label_CI As System.Windows.Forms.Label
    Public WithEvents Nome As System.Windows.Forms.TextBox
    Friend WithEvents BindingNavigatorPrint1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
End Class
