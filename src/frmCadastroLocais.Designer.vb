<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroLocais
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroLocais))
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
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCancela = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorRefresca = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPrint = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorBusca = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Codigo = New System.Windows.Forms.TextBox()
        Me.Nome = New System.Windows.Forms.TextBox()
        Me.EnviarRelatorio_CheckBox = New System.Windows.Forms.CheckBox()
        Me.TempoCancelarPedido = New System.Windows.Forms.TextBox()
        Me.Impressora_RadioButton = New System.Windows.Forms.RadioButton()
        Me.Monitor_RadioButton = New System.Windows.Forms.RadioButton()
        Me.ImpressoraeMonitor_RadioButton = New System.Windows.Forms.RadioButton()
        Me.OndeEnviarPedido_TextBox = New System.Windows.Forms.TextBox()
        Me.TamanhoFonte_TextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AcionarGaveta_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Fonte_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Id_Terminal_TextBox = New System.Windows.Forms.TextBox()
        Me.SaltoFinalRelatorio = New System.Windows.Forms.TextBox()
        Me.CaracterSaltoLinha_TextBox = New System.Windows.Forms.TextBox()
        Me.LarguraPapel_TextBox = New System.Windows.Forms.TextBox()
        Me.NomePapel_TextBox = New System.Windows.Forms.TextBox()
        Me.AlturaPapel_TextBox = New System.Windows.Forms.TextBox()
        Me.PapelLeft_TextBox = New System.Windows.Forms.TextBox()
        Me.PapelTop_TextBox = New System.Windows.Forms.TextBox()
        Me.PapelBottom_TextBox = New System.Windows.Forms.TextBox()
        Me.ModoImpressao_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GraphicsUnit_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Impressora_ComboBox = New System.Windows.Forms.ComboBox()
        Me.FontStyle_ComboBox = New System.Windows.Forms.ComboBox()
        Me.ComandoGaveta_TextBox = New System.Windows.Forms.TextBox()
        Me.NaoZerarPedido_CheckBox = New System.Windows.Forms.CheckBox()
        Me.LocalReplicar_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BackColor = System.Drawing.Color.Silver
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.toolStripSeparator1, Me.ToolStripLabel1, Me.BindingNavigatorDeleteItem, Me.ToolStripLabel2, Me.toolStripSeparator2, Me.BindingNavigatorSaveItem, Me.BindingNavigatorCancela, Me.ToolStripSeparator3, Me.BindingNavigatorRefresca, Me.ToolStripSeparator4, Me.BindingNavigatorPrint, Me.BindingNavigatorHelp, Me.ToolStripSeparator5, Me.BindingNavigatorBusca, Me.ToolStripSeparator6, Me.ToolStripLabel3, Me.BindingNavigatorSair})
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
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = My.Resources.Resources.Delete
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        resources.ApplyResources(Me.BindingNavigatorDeleteItem, "BindingNavigatorDeleteItem")
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        resources.ApplyResources(Me.toolStripSeparator2, "toolStripSeparator2")
        '
        'BindingNavigatorSaveItem
        '
        Me.BindingNavigatorSaveItem.Image = My.Resources.Resources.Salva
        resources.ApplyResources(Me.BindingNavigatorSaveItem, "BindingNavigatorSaveItem")
        Me.BindingNavigatorSaveItem.Name = "BindingNavigatorSaveItem"
        '
        'BindingNavigatorCancela
        '
        Me.BindingNavigatorCancela.Image = My.Resources.Resources.Cancela
        Me.BindingNavigatorCancela.Name = "BindingNavigatorCancela"
        resources.ApplyResources(Me.BindingNavigatorCancela, "BindingNavigatorCancela")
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
        Me.BindingNavigatorRefresca.Name = "BindingNavigatorRefresca"
        resources.ApplyResources(Me.BindingNavigatorRefresca, "BindingNavigatorRefresca")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'BindingNavigatorPrint
        '
        Me.BindingNavigatorPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorPrint.Image = My.Resources.Resources.Print1
        Me.BindingNavigatorPrint.Name = "BindingNavigatorPrint"
        resources.ApplyResources(Me.BindingNavigatorPrint, "BindingNavigatorPrint")
        '
        'BindingNavigatorHelp
        '
        Me.BindingNavigatorHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorHelp.Image = My.Resources.Resources.Help2
        Me.BindingNavigatorHelp.Name = "BindingNavigatorHelp"
        resources.ApplyResources(Me.BindingNavigatorHelp, "BindingNavigatorHelp")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'BindingNavigatorBusca
        '
        Me.BindingNavigatorBusca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorBusca.Image = My.Resources.Resources.Busca
        Me.BindingNavigatorBusca.Name = "BindingNavigatorBusca"
        resources.ApplyResources(Me.BindingNavigatorBusca, "BindingNavigatorBusca")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        '
        'BindingNavigatorSair
        '
        Me.BindingNavigatorSair.ForeColor = System.Drawing.Color.MediumBlue
        Me.BindingNavigatorSair.Image = My.Resources.Resources.Sair
        Me.BindingNavigatorSair.Name = "BindingNavigatorSair"
        resources.ApplyResources(Me.BindingNavigatorSair, "BindingNavigatorSair")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 150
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
        Me.Codigo.Tag = "1"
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
        'EnviarRelatorio_CheckBox
        '
        resources.ApplyResources(Me.EnviarRelatorio_CheckBox, "EnviarRelatorio_CheckBox")
        Me.EnviarRelatorio_CheckBox.Name = "EnviarRelatorio_CheckBox"
        Me.ToolTip1.SetToolTip(Me.EnviarRelatorio_CheckBox, resources.GetString("EnviarRelatorio_CheckBox.ToolTip"))
        Me.EnviarRelatorio_CheckBox.UseVisualStyleBackColor = True
        '
        'TempoCancelarPedido
        '
        Me.TempoCancelarPedido.AcceptsReturn = True
        Me.TempoCancelarPedido.BackColor = System.Drawing.SystemColors.Window
        Me.TempoCancelarPedido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TempoCancelarPedido.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TempoCancelarPedido, "TempoCancelarPedido")
        Me.TempoCancelarPedido.ForeColor = System.Drawing.Color.Navy
        Me.TempoCancelarPedido.Name = "TempoCancelarPedido"
        Me.TempoCancelarPedido.Tag = ""
        Me.ToolTip1.SetToolTip(Me.TempoCancelarPedido, resources.GetString("TempoCancelarPedido.ToolTip"))
        '
        'Impressora_RadioButton
        '
        resources.ApplyResources(Me.Impressora_RadioButton, "Impressora_RadioButton")
        Me.Impressora_RadioButton.Checked = True
        Me.Impressora_RadioButton.Name = "Impressora_RadioButton"
        Me.Impressora_RadioButton.TabStop = True
        Me.ToolTip1.SetToolTip(Me.Impressora_RadioButton, resources.GetString("Impressora_RadioButton.ToolTip"))
        Me.Impressora_RadioButton.UseVisualStyleBackColor = True
        '
        'Monitor_RadioButton
        '
        resources.ApplyResources(Me.Monitor_RadioButton, "Monitor_RadioButton")
        Me.Monitor_RadioButton.Name = "Monitor_RadioButton"
        Me.Monitor_RadioButton.TabStop = True
        Me.ToolTip1.SetToolTip(Me.Monitor_RadioButton, resources.GetString("Monitor_RadioButton.ToolTip"))
        Me.Monitor_RadioButton.UseVisualStyleBackColor = True
        '
        'ImpressoraeMonitor_RadioButton
        '
        resources.ApplyResources(Me.ImpressoraeMonitor_RadioButton, "ImpressoraeMonitor_RadioButton")
        Me.ImpressoraeMonitor_RadioButton.Name = "ImpressoraeMonitor_RadioButton"
        Me.ImpressoraeMonitor_RadioButton.TabStop = True
        Me.ToolTip1.SetToolTip(Me.ImpressoraeMonitor_RadioButton, resources.GetString("ImpressoraeMonitor_RadioButton.ToolTip"))
        Me.ImpressoraeMonitor_RadioButton.UseVisualStyleBackColor = True
        '
        'OndeEnviarPedido_TextBox
        '
        Me.OndeEnviarPedido_TextBox.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.OndeEnviarPedido_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OndeEnviarPedido_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.OndeEnviarPedido_TextBox, "OndeEnviarPedido_TextBox")
        Me.OndeEnviarPedido_TextBox.ForeColor = System.Drawing.SystemColors.InactiveBorder
        Me.OndeEnviarPedido_TextBox.Name = "OndeEnviarPedido_TextBox"
        Me.OndeEnviarPedido_TextBox.TabStop = False
        Me.OndeEnviarPedido_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.OndeEnviarPedido_TextBox, resources.GetString("OndeEnviarPedido_TextBox.ToolTip"))
        '
        'TamanhoFonte_TextBox
        '
        Me.TamanhoFonte_TextBox.AcceptsReturn = True
        Me.TamanhoFonte_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.TamanhoFonte_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TamanhoFonte_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TamanhoFonte_TextBox, "TamanhoFonte_TextBox")
        Me.TamanhoFonte_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.TamanhoFonte_TextBox.Name = "TamanhoFonte_TextBox"
        Me.TamanhoFonte_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.TamanhoFonte_TextBox, resources.GetString("TamanhoFonte_TextBox.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'AcionarGaveta_CheckBox
        '
        resources.ApplyResources(Me.AcionarGaveta_CheckBox, "AcionarGaveta_CheckBox")
        Me.AcionarGaveta_CheckBox.Name = "AcionarGaveta_CheckBox"
        Me.ToolTip1.SetToolTip(Me.AcionarGaveta_CheckBox, resources.GetString("AcionarGaveta_CheckBox.ToolTip"))
        Me.AcionarGaveta_CheckBox.UseVisualStyleBackColor = True
        '
        'Fonte_ComboBox
        '
        Me.Fonte_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Fonte_ComboBox, "Fonte_ComboBox")
        Me.Fonte_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.Fonte_ComboBox.FormattingEnabled = True
        Me.Fonte_ComboBox.Name = "Fonte_ComboBox"
        Me.ToolTip1.SetToolTip(Me.Fonte_ComboBox, resources.GetString("Fonte_ComboBox.ToolTip"))
        '
        'Id_Terminal_TextBox
        '
        Me.Id_Terminal_TextBox.AcceptsReturn = True
        Me.Id_Terminal_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Id_Terminal_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Id_Terminal_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Id_Terminal_TextBox, "Id_Terminal_TextBox")
        Me.Id_Terminal_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Id_Terminal_TextBox.Name = "Id_Terminal_TextBox"
        Me.Id_Terminal_TextBox.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.Id_Terminal_TextBox, resources.GetString("Id_Terminal_TextBox.ToolTip"))
        '
        'SaltoFinalRelatorio
        '
        Me.SaltoFinalRelatorio.AcceptsReturn = True
        Me.SaltoFinalRelatorio.BackColor = System.Drawing.SystemColors.Window
        Me.SaltoFinalRelatorio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SaltoFinalRelatorio.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.SaltoFinalRelatorio, "SaltoFinalRelatorio")
        Me.SaltoFinalRelatorio.ForeColor = System.Drawing.Color.Navy
        Me.SaltoFinalRelatorio.Name = "SaltoFinalRelatorio"
        Me.SaltoFinalRelatorio.Tag = ""
        Me.ToolTip1.SetToolTip(Me.SaltoFinalRelatorio, resources.GetString("SaltoFinalRelatorio.ToolTip"))
        '
        'CaracterSaltoLinha_TextBox
        '
        Me.CaracterSaltoLinha_TextBox.AcceptsReturn = True
        Me.CaracterSaltoLinha_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CaracterSaltoLinha_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CaracterSaltoLinha_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.CaracterSaltoLinha_TextBox, "CaracterSaltoLinha_TextBox")
        Me.CaracterSaltoLinha_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.CaracterSaltoLinha_TextBox.Name = "CaracterSaltoLinha_TextBox"
        Me.CaracterSaltoLinha_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.CaracterSaltoLinha_TextBox, resources.GetString("CaracterSaltoLinha_TextBox.ToolTip"))
        '
        'LarguraPapel_TextBox
        '
        Me.LarguraPapel_TextBox.AcceptsReturn = True
        Me.LarguraPapel_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.LarguraPapel_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LarguraPapel_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.LarguraPapel_TextBox, "LarguraPapel_TextBox")
        Me.LarguraPapel_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.LarguraPapel_TextBox.Name = "LarguraPapel_TextBox"
        Me.LarguraPapel_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LarguraPapel_TextBox, resources.GetString("LarguraPapel_TextBox.ToolTip"))
        '
        'NomePapel_TextBox
        '
        Me.NomePapel_TextBox.AcceptsReturn = True
        Me.NomePapel_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.NomePapel_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NomePapel_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.NomePapel_TextBox, "NomePapel_TextBox")
        Me.NomePapel_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.NomePapel_TextBox.Name = "NomePapel_TextBox"
        Me.NomePapel_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.NomePapel_TextBox, resources.GetString("NomePapel_TextBox.ToolTip"))
        '
        'AlturaPapel_TextBox
        '
        Me.AlturaPapel_TextBox.AcceptsReturn = True
        Me.AlturaPapel_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.AlturaPapel_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlturaPapel_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.AlturaPapel_TextBox, "AlturaPapel_TextBox")
        Me.AlturaPapel_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.AlturaPapel_TextBox.Name = "AlturaPapel_TextBox"
        Me.AlturaPapel_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.AlturaPapel_TextBox, resources.GetString("AlturaPapel_TextBox.ToolTip"))
        '
        'PapelLeft_TextBox
        '
        Me.PapelLeft_TextBox.AcceptsReturn = True
        Me.PapelLeft_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.PapelLeft_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PapelLeft_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.PapelLeft_TextBox, "PapelLeft_TextBox")
        Me.PapelLeft_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.PapelLeft_TextBox.Name = "PapelLeft_TextBox"
        Me.PapelLeft_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PapelLeft_TextBox, resources.GetString("PapelLeft_TextBox.ToolTip"))
        '
        'PapelTop_TextBox
        '
        Me.PapelTop_TextBox.AcceptsReturn = True
        Me.PapelTop_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.PapelTop_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PapelTop_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.PapelTop_TextBox, "PapelTop_TextBox")
        Me.PapelTop_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.PapelTop_TextBox.Name = "PapelTop_TextBox"
        Me.PapelTop_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PapelTop_TextBox, resources.GetString("PapelTop_TextBox.ToolTip"))
        '
        'PapelBottom_TextBox
        '
        Me.PapelBottom_TextBox.AcceptsReturn = True
        Me.PapelBottom_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.PapelBottom_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PapelBottom_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.PapelBottom_TextBox, "PapelBottom_TextBox")
        Me.PapelBottom_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.PapelBottom_TextBox.Name = "PapelBottom_TextBox"
        Me.PapelBottom_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PapelBottom_TextBox, resources.GetString("PapelBottom_TextBox.ToolTip"))
        '
        'ModoImpressao_CheckBox
        '
        resources.ApplyResources(Me.ModoImpressao_CheckBox, "ModoImpressao_CheckBox")
        Me.ModoImpressao_CheckBox.Name = "ModoImpressao_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ModoImpressao_CheckBox, resources.GetString("ModoImpressao_CheckBox.ToolTip"))
        Me.ModoImpressao_CheckBox.UseVisualStyleBackColor = True
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.ToolTip1.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'GraphicsUnit_ComboBox
        '
        Me.GraphicsUnit_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.GraphicsUnit_ComboBox, "GraphicsUnit_ComboBox")
        Me.GraphicsUnit_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.GraphicsUnit_ComboBox.FormattingEnabled = True
        Me.GraphicsUnit_ComboBox.Name = "GraphicsUnit_ComboBox"
        Me.ToolTip1.SetToolTip(Me.GraphicsUnit_ComboBox, resources.GetString("GraphicsUnit_ComboBox.ToolTip"))
        '
        'Impressora_ComboBox
        '
        Me.Impressora_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Impressora_ComboBox, "Impressora_ComboBox")
        Me.Impressora_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.Impressora_ComboBox.FormattingEnabled = True
        Me.Impressora_ComboBox.Name = "Impressora_ComboBox"
        Me.ToolTip1.SetToolTip(Me.Impressora_ComboBox, resources.GetString("Impressora_ComboBox.ToolTip"))
        '
        'FontStyle_ComboBox
        '
        Me.FontStyle_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.FontStyle_ComboBox, "FontStyle_ComboBox")
        Me.FontStyle_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.FontStyle_ComboBox.FormattingEnabled = True
        Me.FontStyle_ComboBox.Name = "FontStyle_ComboBox"
        Me.ToolTip1.SetToolTip(Me.FontStyle_ComboBox, resources.GetString("FontStyle_ComboBox.ToolTip"))
        '
        'ComandoGaveta_TextBox
        '
        Me.ComandoGaveta_TextBox.AcceptsReturn = True
        Me.ComandoGaveta_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ComandoGaveta_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ComandoGaveta_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.ComandoGaveta_TextBox, "ComandoGaveta_TextBox")
        Me.ComandoGaveta_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.ComandoGaveta_TextBox.Name = "ComandoGaveta_TextBox"
        Me.ComandoGaveta_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.ComandoGaveta_TextBox, resources.GetString("ComandoGaveta_TextBox.ToolTip"))
        '
        'NaoZerarPedido_CheckBox
        '
        resources.ApplyResources(Me.NaoZerarPedido_CheckBox, "NaoZerarPedido_CheckBox")
        Me.NaoZerarPedido_CheckBox.Name = "NaoZerarPedido_CheckBox"
        Me.ToolTip1.SetToolTip(Me.NaoZerarPedido_CheckBox, resources.GetString("NaoZerarPedido_CheckBox.ToolTip"))
        Me.NaoZerarPedido_CheckBox.UseVisualStyleBackColor = True
        '
        'LocalReplicar_ComboBox
        '
        Me.LocalReplicar_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.LocalReplicar_ComboBox, "LocalReplicar_ComboBox")
        Me.LocalReplicar_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.LocalReplicar_ComboBox.FormattingEnabled = True
        Me.LocalReplicar_ComboBox.Name = "LocalReplicar_ComboBox"
        Me.ToolTip1.SetToolTip(Me.LocalReplicar_ComboBox, resources.GetString("LocalReplicar_ComboBox.ToolTip"))
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'ListView1
        '
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.BackColor = System.Drawing.SystemColors.Info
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
        Me.GroupBox1.Controls.Add(Me.ListView1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LocalReplicar_ComboBox)
        Me.Panel1.Controls.Add(Me.NaoZerarPedido_CheckBox)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.OndeEnviarPedido_TextBox)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TempoCancelarPedido)
        Me.Panel1.Controls.Add(Me.EnviarRelatorio_CheckBox)
        Me.Panel1.Controls.Add(Me.Impressora_ComboBox)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.SaltoFinalRelatorio)
        Me.Panel1.Controls.Add(Me.Codigo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Nome)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Id_Terminal_TextBox)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ImpressoraeMonitor_RadioButton)
        Me.GroupBox2.Controls.Add(Me.Impressora_RadioButton)
        Me.GroupBox2.Controls.Add(Me.Monitor_RadioButton)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "0"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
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
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.ComandoGaveta_TextBox)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.GraphicsUnit_ComboBox)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.FontStyle_ComboBox)
        Me.Panel2.Controls.Add(Me.ModoImpressao_CheckBox)
        Me.Panel2.Controls.Add(Me.CaracterSaltoLinha_TextBox)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Fonte_ComboBox)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.AcionarGaveta_CheckBox)
        Me.Panel2.Controls.Add(Me.TamanhoFonte_TextBox)
        Me.Panel2.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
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
        Me.Panel3.Controls.Add(Me.PapelBottom_TextBox)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.PapelTop_TextBox)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.PapelLeft_TextBox)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.AlturaPapel_TextBox)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.NomePapel_TextBox)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.LarguraPapel_TextBox)
        Me.Panel3.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'frmCadastroLocais
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.MaximizeBox = False
        Me.Name = "frmCadastroLocais"
        Me.Tag = "20501"
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorCancela As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorRefresca As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BindingNavigatorBusca As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents BindingNavigatorPrint As System.Windows.Forms.ToolStripButton
    Public WithEvents Obs As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Codigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Nome As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Impressora_ComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents EnviarRelatorio_CheckBox As System.Windows.Forms.CheckBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TempoCancelarPedido As System.Windows.Forms.TextBox
    Friend WithEvents Impressora_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ImpressoraeMonitor_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Monitor_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents OndeEnviarPedido_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents AcionarGaveta_CheckBox As System.Windows.Forms.CheckBox
    Public WithEvents TamanhoFonte_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Fonte_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingSource2 As System.Windows.Forms.BindingSource
    Public WithEvents Id_Terminal_TextBox As System.Windows.Forms.TextBox
    Public WithEvents SaltoFinalRelatorio As System.Windows.Forms.TextBox
    Public WithEvents CaracterSaltoLinha_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents LarguraPapel_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents NomePapel_TextBox As System.Windows.Forms.TextBox
    Public WithEvents AlturaPapel_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents PapelLeft_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents PapelTop_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents PapelBottom_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ModoImpressao_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents FontStyle_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GraphicsUnit_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents ComandoGaveta_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents NaoZerarPedido_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LocalReplicar_ComboBox As System.Windows.Forms.ComboBox

End Class
