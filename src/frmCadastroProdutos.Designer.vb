<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroProdutos
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroProdutos))
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCancela = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorRefresca = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorFiltro = New System.Windows.Forms.ToolStripButton()
        Me.Receita_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPrint1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorPrint2 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorHelp = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorBusca = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PesquisaTextBox = New System.Windows.Forms.TextBox()
        Me.Codigo = New System.Windows.Forms.TextBox()
        Me.Nome = New System.Windows.Forms.TextBox()
        Me.Unidade_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Aliquota = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Preco = New System.Windows.Forms.TextBox()
        Me.EnviarPedido_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ObservarPedido_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ControlarEstoque_CheckBox = New System.Windows.Forms.CheckBox()
        Me.TaxaServico_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Local_ComboBox = New System.Windows.Forms.ComboBox()
        Me.CodigoBarra = New System.Windows.Forms.TextBox()
        Me.Grupo_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Icone_Produto = New System.Windows.Forms.TextBox()
        Me.Desativado_CheckBox = New System.Windows.Forms.CheckBox()
        Me.SelecDiretorio = New System.Windows.Forms.Button()
        Me.MaxListViewButton = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BackColor = System.Drawing.Color.Silver
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator3, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorSeparator4, Me.ToolStripLabel1, Me.BindingNavigatorDeleteItem, Me.ToolStripLabel2, Me.BindingNavigatorSeparator5, Me.BindingNavigatorSaveItem, Me.BindingNavigatorCancela, Me.BindingNavigatorSeparator6, Me.BindingNavigatorRefresca, Me.BindingNavigatorSeparator7, Me.BindingNavigatorFiltro, Me.Receita_ToolStripButton, Me.BindingNavigatorSeparator8, Me.BindingNavigatorPrint1, Me.BindingNavigatorPrint2, Me.BindingNavigatorSeparator9, Me.BindingNavigatorHelp, Me.BindingNavigatorSeparator10, Me.BindingNavigatorBusca, Me.BindingNavigatorSeparator11, Me.ToolStripLabel3, Me.BindingNavigatorSair})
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
        Me.BindingNavigatorMoveFirstItem.Image = Global.Comanda.My.Resources.Resources.MoveFirst
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        resources.ApplyResources(Me.BindingNavigatorMoveFirstItem, "BindingNavigatorMoveFirstItem")
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = Global.Comanda.My.Resources.Resources.MovePrevious
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        resources.ApplyResources(Me.BindingNavigatorMovePreviousItem, "BindingNavigatorMovePreviousItem")
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        resources.ApplyResources(Me.BindingNavigatorSeparator1, "BindingNavigatorSeparator1")
        '
        'BindingNavigatorPositionItem
        '
        resources.ApplyResources(Me.BindingNavigatorPositionItem, "BindingNavigatorPositionItem")
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        resources.ApplyResources(Me.BindingNavigatorSeparator2, "BindingNavigatorSeparator2")
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = Global.Comanda.My.Resources.Resources.MoveNext
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        resources.ApplyResources(Me.BindingNavigatorMoveNextItem, "BindingNavigatorMoveNextItem")
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = Global.Comanda.My.Resources.Resources.MoveLast
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        resources.ApplyResources(Me.BindingNavigatorMoveLastItem, "BindingNavigatorMoveLastItem")
        '
        'BindingNavigatorSeparator3
        '
        Me.BindingNavigatorSeparator3.Name = "BindingNavigatorSeparator3"
        resources.ApplyResources(Me.BindingNavigatorSeparator3, "BindingNavigatorSeparator3")
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.Image = Global.Comanda.My.Resources.Resources.AddNew
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        resources.ApplyResources(Me.BindingNavigatorAddNewItem, "BindingNavigatorAddNewItem")
        '
        'BindingNavigatorSeparator4
        '
        Me.BindingNavigatorSeparator4.Name = "BindingNavigatorSeparator4"
        resources.ApplyResources(Me.BindingNavigatorSeparator4, "BindingNavigatorSeparator4")
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = Global.Comanda.My.Resources.Resources.Delete
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        resources.ApplyResources(Me.BindingNavigatorDeleteItem, "BindingNavigatorDeleteItem")
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        '
        'BindingNavigatorSeparator5
        '
        Me.BindingNavigatorSeparator5.Name = "BindingNavigatorSeparator5"
        resources.ApplyResources(Me.BindingNavigatorSeparator5, "BindingNavigatorSeparator5")
        '
        'BindingNavigatorSaveItem
        '
        Me.BindingNavigatorSaveItem.Image = Global.Comanda.My.Resources.Resources.Salva
        resources.ApplyResources(Me.BindingNavigatorSaveItem, "BindingNavigatorSaveItem")
        Me.BindingNavigatorSaveItem.Name = "BindingNavigatorSaveItem"
        '
        'BindingNavigatorCancela
        '
        Me.BindingNavigatorCancela.Image = Global.Comanda.My.Resources.Resources.Cancela
        resources.ApplyResources(Me.BindingNavigatorCancela, "BindingNavigatorCancela")
        Me.BindingNavigatorCancela.Name = "BindingNavigatorCancela"
        '
        'BindingNavigatorSeparator6
        '
        Me.BindingNavigatorSeparator6.Name = "BindingNavigatorSeparator6"
        resources.ApplyResources(Me.BindingNavigatorSeparator6, "BindingNavigatorSeparator6")
        '
        'BindingNavigatorRefresca
        '
        Me.BindingNavigatorRefresca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorRefresca.Image = Global.Comanda.My.Resources.Resources.Refresca
        resources.ApplyResources(Me.BindingNavigatorRefresca, "BindingNavigatorRefresca")
        Me.BindingNavigatorRefresca.Name = "BindingNavigatorRefresca"
        '
        'BindingNavigatorSeparator7
        '
        Me.BindingNavigatorSeparator7.Name = "BindingNavigatorSeparator7"
        resources.ApplyResources(Me.BindingNavigatorSeparator7, "BindingNavigatorSeparator7")
        '
        'BindingNavigatorFiltro
        '
        Me.BindingNavigatorFiltro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorFiltro.Image = Global.Comanda.My.Resources.Resources.Filtro
        resources.ApplyResources(Me.BindingNavigatorFiltro, "BindingNavigatorFiltro")
        Me.BindingNavigatorFiltro.Name = "BindingNavigatorFiltro"
        '
        'Receita_ToolStripButton
        '
        Me.Receita_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Receita_ToolStripButton, "Receita_ToolStripButton")
        Me.Receita_ToolStripButton.Name = "Receita_ToolStripButton"
        '
        'BindingNavigatorSeparator8
        '
        Me.BindingNavigatorSeparator8.Name = "BindingNavigatorSeparator8"
        resources.ApplyResources(Me.BindingNavigatorSeparator8, "BindingNavigatorSeparator8")
        '
        'BindingNavigatorPrint1
        '
        Me.BindingNavigatorPrint1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorPrint1.Image = Global.Comanda.My.Resources.Resources.Print1
        resources.ApplyResources(Me.BindingNavigatorPrint1, "BindingNavigatorPrint1")
        Me.BindingNavigatorPrint1.Name = "BindingNavigatorPrint1"
        '
        'BindingNavigatorPrint2
        '
        Me.BindingNavigatorPrint2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorPrint2.Image = Global.Comanda.My.Resources.Resources.Print2
        resources.ApplyResources(Me.BindingNavigatorPrint2, "BindingNavigatorPrint2")
        Me.BindingNavigatorPrint2.Name = "BindingNavigatorPrint2"
        '
        'BindingNavigatorSeparator9
        '
        Me.BindingNavigatorSeparator9.Name = "BindingNavigatorSeparator9"
        resources.ApplyResources(Me.BindingNavigatorSeparator9, "BindingNavigatorSeparator9")
        '
        'BindingNavigatorHelp
        '
        Me.BindingNavigatorHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorHelp.Image = Global.Comanda.My.Resources.Resources.Help2
        resources.ApplyResources(Me.BindingNavigatorHelp, "BindingNavigatorHelp")
        Me.BindingNavigatorHelp.Name = "BindingNavigatorHelp"
        '
        'BindingNavigatorSeparator10
        '
        Me.BindingNavigatorSeparator10.Name = "BindingNavigatorSeparator10"
        resources.ApplyResources(Me.BindingNavigatorSeparator10, "BindingNavigatorSeparator10")
        '
        'BindingNavigatorBusca
        '
        Me.BindingNavigatorBusca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorBusca.Image = Global.Comanda.My.Resources.Resources.Busca
        resources.ApplyResources(Me.BindingNavigatorBusca, "BindingNavigatorBusca")
        Me.BindingNavigatorBusca.Name = "BindingNavigatorBusca"
        '
        'BindingNavigatorSeparator11
        '
        Me.BindingNavigatorSeparator11.Name = "BindingNavigatorSeparator11"
        resources.ApplyResources(Me.BindingNavigatorSeparator11, "BindingNavigatorSeparator11")
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        '
        'BindingNavigatorSair
        '
        resources.ApplyResources(Me.BindingNavigatorSair, "BindingNavigatorSair")
        Me.BindingNavigatorSair.ForeColor = System.Drawing.Color.MediumBlue
        Me.BindingNavigatorSair.Image = Global.Comanda.My.Resources.Resources.Sair
        Me.BindingNavigatorSair.Name = "BindingNavigatorSair"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 150
        '
        'PesquisaTextBox
        '
        Me.PesquisaTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PesquisaTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PesquisaTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.PesquisaTextBox, "PesquisaTextBox")
        Me.PesquisaTextBox.ForeColor = System.Drawing.Color.Navy
        Me.PesquisaTextBox.Name = "PesquisaTextBox"
        Me.PesquisaTextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PesquisaTextBox, resources.GetString("PesquisaTextBox.ToolTip"))
        '
        'Codigo
        '
        Me.Codigo.AcceptsReturn = True
        Me.Codigo.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo, "Codigo")
        Me.Codigo.ForeColor = System.Drawing.Color.Navy
        Me.Codigo.Name = "Codigo"
        Me.Codigo.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Codigo, resources.GetString("Codigo.ToolTip"))
        '
        'Nome
        '
        Me.Nome.BackColor = System.Drawing.SystemColors.Window
        Me.Nome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome, "Nome")
        Me.Nome.ForeColor = System.Drawing.Color.Navy
        Me.Nome.Name = "Nome"
        Me.Nome.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Nome, resources.GetString("Nome.ToolTip"))
        '
        'Unidade_ComboBox
        '
        Me.Unidade_ComboBox.DisplayMember = "Unidade"
        Me.Unidade_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Unidade_ComboBox, "Unidade_ComboBox")
        Me.Unidade_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.Unidade_ComboBox.FormattingEnabled = True
        Me.Unidade_ComboBox.Name = "Unidade_ComboBox"
        Me.ToolTip1.SetToolTip(Me.Unidade_ComboBox, resources.GetString("Unidade_ComboBox.ToolTip"))
        Me.Unidade_ComboBox.ValueMember = "Id_Un"
        '
        'Aliquota
        '
        Me.Aliquota.AcceptsReturn = True
        Me.Aliquota.BackColor = System.Drawing.SystemColors.Window
        Me.Aliquota.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Aliquota.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Aliquota.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Aliquota, "Aliquota")
        Me.Aliquota.ForeColor = System.Drawing.Color.Navy
        Me.Aliquota.Name = "Aliquota"
        Me.Aliquota.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Aliquota, resources.GetString("Aliquota.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Name = "Label9"
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Preco
        '
        Me.Preco.AcceptsReturn = True
        Me.Preco.BackColor = System.Drawing.SystemColors.Window
        Me.Preco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preco.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Preco, "Preco")
        Me.Preco.ForeColor = System.Drawing.Color.Navy
        Me.Preco.Name = "Preco"
        Me.Preco.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Preco, resources.GetString("Preco.ToolTip"))
        '
        'EnviarPedido_CheckBox
        '
        resources.ApplyResources(Me.EnviarPedido_CheckBox, "EnviarPedido_CheckBox")
        Me.EnviarPedido_CheckBox.Name = "EnviarPedido_CheckBox"
        Me.ToolTip1.SetToolTip(Me.EnviarPedido_CheckBox, resources.GetString("EnviarPedido_CheckBox.ToolTip"))
        Me.EnviarPedido_CheckBox.UseVisualStyleBackColor = True
        '
        'ObservarPedido_CheckBox
        '
        resources.ApplyResources(Me.ObservarPedido_CheckBox, "ObservarPedido_CheckBox")
        Me.ObservarPedido_CheckBox.Name = "ObservarPedido_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ObservarPedido_CheckBox, resources.GetString("ObservarPedido_CheckBox.ToolTip"))
        Me.ObservarPedido_CheckBox.UseVisualStyleBackColor = True
        '
        'ControlarEstoque_CheckBox
        '
        resources.ApplyResources(Me.ControlarEstoque_CheckBox, "ControlarEstoque_CheckBox")
        Me.ControlarEstoque_CheckBox.Name = "ControlarEstoque_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ControlarEstoque_CheckBox, resources.GetString("ControlarEstoque_CheckBox.ToolTip"))
        Me.ControlarEstoque_CheckBox.UseVisualStyleBackColor = True
        '
        'TaxaServico_CheckBox
        '
        resources.ApplyResources(Me.TaxaServico_CheckBox, "TaxaServico_CheckBox")
        Me.TaxaServico_CheckBox.Name = "TaxaServico_CheckBox"
        Me.ToolTip1.SetToolTip(Me.TaxaServico_CheckBox, resources.GetString("TaxaServico_CheckBox.ToolTip"))
        Me.TaxaServico_CheckBox.UseVisualStyleBackColor = True
        '
        'Local_ComboBox
        '
        Me.Local_ComboBox.DisplayMember = "Nome"
        Me.Local_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Local_ComboBox, "Local_ComboBox")
        Me.Local_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.Local_ComboBox.FormattingEnabled = True
        Me.Local_ComboBox.Name = "Local_ComboBox"
        Me.ToolTip1.SetToolTip(Me.Local_ComboBox, resources.GetString("Local_ComboBox.ToolTip"))
        Me.Local_ComboBox.ValueMember = "Id_Local"
        '
        'CodigoBarra
        '
        Me.CodigoBarra.AcceptsReturn = True
        Me.CodigoBarra.BackColor = System.Drawing.SystemColors.Window
        Me.CodigoBarra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodigoBarra.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.CodigoBarra, "CodigoBarra")
        Me.CodigoBarra.ForeColor = System.Drawing.Color.Navy
        Me.CodigoBarra.Name = "CodigoBarra"
        Me.CodigoBarra.Tag = ""
        Me.ToolTip1.SetToolTip(Me.CodigoBarra, resources.GetString("CodigoBarra.ToolTip"))
        '
        'Grupo_ComboBox
        '
        Me.Grupo_ComboBox.DisplayMember = "Grupo"
        Me.Grupo_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Grupo_ComboBox, "Grupo_ComboBox")
        Me.Grupo_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.Grupo_ComboBox.FormattingEnabled = True
        Me.Grupo_ComboBox.Name = "Grupo_ComboBox"
        Me.ToolTip1.SetToolTip(Me.Grupo_ComboBox, resources.GetString("Grupo_ComboBox.ToolTip"))
        Me.Grupo_ComboBox.ValueMember = "Id_Grupo"
        '
        'Icone_Produto
        '
        Me.Icone_Produto.AcceptsReturn = True
        Me.Icone_Produto.BackColor = System.Drawing.SystemColors.Window
        Me.Icone_Produto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Icone_Produto.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Icone_Produto, "Icone_Produto")
        Me.Icone_Produto.ForeColor = System.Drawing.Color.Navy
        Me.Icone_Produto.Name = "Icone_Produto"
        Me.Icone_Produto.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Icone_Produto, resources.GetString("Icone_Produto.ToolTip"))
        '
        'Desativado_CheckBox
        '
        resources.ApplyResources(Me.Desativado_CheckBox, "Desativado_CheckBox")
        Me.Desativado_CheckBox.Name = "Desativado_CheckBox"
        Me.ToolTip1.SetToolTip(Me.Desativado_CheckBox, resources.GetString("Desativado_CheckBox.ToolTip"))
        Me.Desativado_CheckBox.UseVisualStyleBackColor = True
        '
        'SelecDiretorio
        '
        Me.SelecDiretorio.BackColor = System.Drawing.SystemColors.Control
        Me.SelecDiretorio.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelecDiretorio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelecDiretorio.Image = Global.Comanda.My.Resources.Resources.SelecionaPasta
        resources.ApplyResources(Me.SelecDiretorio, "SelecDiretorio")
        Me.SelecDiretorio.Name = "SelecDiretorio"
        Me.SelecDiretorio.TabStop = False
        Me.ToolTip1.SetToolTip(Me.SelecDiretorio, resources.GetString("SelecDiretorio.ToolTip"))
        Me.SelecDiretorio.UseVisualStyleBackColor = False
        '
        'MaxListViewButton
        '
        Me.MaxListViewButton.Image = Global.Comanda.My.Resources.Resources.MaxListView_verde
        resources.ApplyResources(Me.MaxListViewButton, "MaxListViewButton")
        Me.MaxListViewButton.Name = "MaxListViewButton"
        Me.MaxListViewButton.TabStop = False
        Me.ToolTip1.SetToolTip(Me.MaxListViewButton, resources.GetString("MaxListViewButton.ToolTip"))
        Me.MaxListViewButton.UseVisualStyleBackColor = True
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
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.MaxListViewButton)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.ListView1)
        Me.GroupBox1.Controls.Add(Me.PesquisaTextBox)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Comanda.My.Resources.Resources.Busca
        Me.PictureBox1.InitialImage = Global.Comanda.My.Resources.Resources.Busca
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Desativado_CheckBox)
        Me.Panel1.Controls.Add(Me.SelecDiretorio)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.CodigoBarra)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Icone_Produto)
        Me.Panel1.Controls.Add(Me.Local_ComboBox)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Grupo_ComboBox)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Preco)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Aliquota)
        Me.Panel1.Controls.Add(Me.Unidade_ComboBox)
        Me.Panel1.Controls.Add(Me.Codigo)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Nome)
        Me.Panel1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Name = "Label13"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TaxaServico_CheckBox)
        Me.GroupBox2.Controls.Add(Me.ControlarEstoque_CheckBox)
        Me.GroupBox2.Controls.Add(Me.ObservarPedido_CheckBox)
        Me.GroupBox2.Controls.Add(Me.EnviarPedido_CheckBox)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Name = "Label8"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Name = "Label6"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Name = "Label4"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'frmCadastroProdutos
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.MaximizeBox = False
        Me.Name = "frmCadastroProdutos"
        Me.Tag = "20201"
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCancela As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorRefresca As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BindingNavigatorBusca As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Public WithEvents PesquisaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BindingNavigatorPrint2 As System.Windows.Forms.ToolStripButton
    Public WithEvents Obs As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Codigo As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Nome As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MaxListViewButton As System.Windows.Forms.Button
    Friend WithEvents Unidade_ComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Aliquota As System.Windows.Forms.TextBox
    Friend WithEvents Grupo_ComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Preco As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TaxaServico_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ControlarEstoque_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ObservarPedido_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EnviarPedido_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Local_ComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents CodigoBarra As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Icone_Produto As System.Windows.Forms.TextBox
    Public WithEvents SelecDiretorio As System.Windows.Forms.Button
    Friend WithEvents Desativado_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BindingNavigatorPrint1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorFiltro As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Receita_ToolStripButton As System.Windows.Forms.ToolStripButton

End Class
