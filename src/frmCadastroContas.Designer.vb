<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroContas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroContas))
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
        Me.BindingNavigatorDesativarContas = New System.Windows.Forms.ToolStripButton()
        Me.AlteraTaxaServico_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorPrint1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorPrint2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorHelp = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorBusca = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Codigo = New System.Windows.Forms.TextBox()
        Me.Nome = New System.Windows.Forms.TextBox()
        Me.TaxaServiço = New System.Windows.Forms.TextBox()
        Me.Desativada_CheckBox = New System.Windows.Forms.CheckBox()
        Me.MaxListViewButton = New System.Windows.Forms.Button()
        Me.PesquisaTextBox = New System.Windows.Forms.TextBox()
        Me.Ocupante = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BackColor = System.Drawing.Color.Silver
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.toolStripSeparator1, Me.ToolStripLabel1, Me.BindingNavigatorDeleteItem, Me.ToolStripLabel2, Me.toolStripSeparator2, Me.BindingNavigatorSaveItem, Me.BindingNavigatorCancela, Me.ToolStripSeparator3, Me.BindingNavigatorRefresca, Me.ToolStripSeparator4, Me.BindingNavigatorDesativarContas, Me.AlteraTaxaServico_ToolStripButton, Me.BindingNavigatorPrint1, Me.BindingNavigatorPrint2, Me.ToolStripSeparator5, Me.BindingNavigatorHelp, Me.BindingNavigatorBusca, Me.ToolStripSeparator6, Me.ToolStripLabel3, Me.BindingNavigatorSair})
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
        Me.BindingNavigatorMoveFirstItem.Image = My.Resources.MoveFirst
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        resources.ApplyResources(Me.BindingNavigatorMoveFirstItem, "BindingNavigatorMoveFirstItem")
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = My.Resources.MovePrevious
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
        Me.BindingNavigatorMoveNextItem.Image = My.Resources.MoveNext
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        resources.ApplyResources(Me.BindingNavigatorMoveNextItem, "BindingNavigatorMoveNextItem")
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = My.Resources.MoveLast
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
        Me.BindingNavigatorAddNewItem.Image = My.Resources.AddNew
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
        Me.BindingNavigatorDeleteItem.Image = My.Resources.Delete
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
        Me.BindingNavigatorSaveItem.Image = My.Resources.Salva
        resources.ApplyResources(Me.BindingNavigatorSaveItem, "BindingNavigatorSaveItem")
        Me.BindingNavigatorSaveItem.Name = "BindingNavigatorSaveItem"
        '
        'BindingNavigatorCancela
        '
        Me.BindingNavigatorCancela.Image = My.Resources.Cancela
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
        Me.BindingNavigatorRefresca.Image = My.Resources.Refresca
        resources.ApplyResources(Me.BindingNavigatorRefresca, "BindingNavigatorRefresca")
        Me.BindingNavigatorRefresca.Name = "BindingNavigatorRefresca"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'BindingNavigatorDesativarContas
        '
        Me.BindingNavigatorDesativarContas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDesativarContas.Image = My.Resources.ContaDesativada
        resources.ApplyResources(Me.BindingNavigatorDesativarContas, "BindingNavigatorDesativarContas")
        Me.BindingNavigatorDesativarContas.Name = "BindingNavigatorDesativarContas"
        '
        'AlteraTaxaServico_ToolStripButton
        '
        Me.AlteraTaxaServico_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AlteraTaxaServico_ToolStripButton.Image = My.Resources.Limpa
        resources.ApplyResources(Me.AlteraTaxaServico_ToolStripButton, "AlteraTaxaServico_ToolStripButton")
        Me.AlteraTaxaServico_ToolStripButton.Name = "AlteraTaxaServico_ToolStripButton"
        '
        'BindingNavigatorPrint1
        '
        Me.BindingNavigatorPrint1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorPrint1.Image = My.Resources.Print1
        resources.ApplyResources(Me.BindingNavigatorPrint1, "BindingNavigatorPrint1")
        Me.BindingNavigatorPrint1.Name = "BindingNavigatorPrint1"
        '
        'BindingNavigatorPrint2
        '
        Me.BindingNavigatorPrint2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorPrint2.Image = My.Resources.Print2
        resources.ApplyResources(Me.BindingNavigatorPrint2, "BindingNavigatorPrint2")
        Me.BindingNavigatorPrint2.Name = "BindingNavigatorPrint2"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'BindingNavigatorHelp
        '
        Me.BindingNavigatorHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorHelp.Image = My.Resources.Help2
        resources.ApplyResources(Me.BindingNavigatorHelp, "BindingNavigatorHelp")
        Me.BindingNavigatorHelp.Name = "BindingNavigatorHelp"
        '
        'BindingNavigatorBusca
        '
        Me.BindingNavigatorBusca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorBusca.Image = My.Resources.Busca
        resources.ApplyResources(Me.BindingNavigatorBusca, "BindingNavigatorBusca")
        Me.BindingNavigatorBusca.Name = "BindingNavigatorBusca"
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
        resources.ApplyResources(Me.BindingNavigatorSair, "BindingNavigatorSair")
        Me.BindingNavigatorSair.ForeColor = System.Drawing.Color.MediumBlue
        Me.BindingNavigatorSair.Image = My.Resources.Sair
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
        Me.Codigo.AcceptsReturn = True
        Me.Codigo.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo, "Codigo")
        Me.Codigo.ForeColor = System.Drawing.Color.Navy
        Me.Codigo.Name = "Codigo"
        Me.ToolTip1.SetToolTip(Me.Codigo, resources.GetString("Codigo.ToolTip"))
        '
        'Nome
        '
        resources.ApplyResources(Me.Nome, "Nome")
        Me.Nome.BackColor = System.Drawing.SystemColors.Window
        Me.Nome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Nome.ForeColor = System.Drawing.Color.Navy
        Me.Nome.Name = "Nome"
        Me.ToolTip1.SetToolTip(Me.Nome, resources.GetString("Nome.ToolTip"))
        '
        'TaxaServiço
        '
        Me.TaxaServiço.AcceptsReturn = True
        Me.TaxaServiço.BackColor = System.Drawing.SystemColors.Window
        Me.TaxaServiço.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TaxaServiço.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TaxaServiço, "TaxaServiço")
        Me.TaxaServiço.ForeColor = System.Drawing.Color.Navy
        Me.TaxaServiço.Name = "TaxaServiço"
        Me.ToolTip1.SetToolTip(Me.TaxaServiço, resources.GetString("TaxaServiço.ToolTip"))
        '
        'Desativada_CheckBox
        '
        resources.ApplyResources(Me.Desativada_CheckBox, "Desativada_CheckBox")
        Me.Desativada_CheckBox.Name = "Desativada_CheckBox"
        Me.ToolTip1.SetToolTip(Me.Desativada_CheckBox, resources.GetString("Desativada_CheckBox.ToolTip"))
        Me.Desativada_CheckBox.UseVisualStyleBackColor = True
        '
        'MaxListViewButton
        '
        Me.MaxListViewButton.Image = My.Resources.MaxListView_azul
        resources.ApplyResources(Me.MaxListViewButton, "MaxListViewButton")
        Me.MaxListViewButton.Name = "MaxListViewButton"
        Me.MaxListViewButton.TabStop = False
        Me.ToolTip1.SetToolTip(Me.MaxListViewButton, resources.GetString("MaxListViewButton.ToolTip"))
        Me.MaxListViewButton.UseVisualStyleBackColor = True
        '
        'PesquisaTextBox
        '
        Me.PesquisaTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PesquisaTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PesquisaTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.PesquisaTextBox, "PesquisaTextBox")
        Me.PesquisaTextBox.ForeColor = System.Drawing.Color.Navy
        Me.PesquisaTextBox.Name = "PesquisaTextBox"
        Me.ToolTip1.SetToolTip(Me.PesquisaTextBox, resources.GetString("PesquisaTextBox.ToolTip"))
        '
        'Ocupante
        '
        resources.ApplyResources(Me.Ocupante, "Ocupante")
        Me.Ocupante.BackColor = System.Drawing.SystemColors.Window
        Me.Ocupante.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ocupante.ForeColor = System.Drawing.Color.Navy
        Me.Ocupante.Name = "Ocupante"
        Me.ToolTip1.SetToolTip(Me.Ocupante, resources.GetString("Ocupante.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Name = "Label9"
        '
        'ListView1
        '
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.SmallIcon
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "FOLDER01.ICO")
        Me.ImageList1.Images.SetKeyName(1, "ContaDesativada.ico")
        Me.ImageList1.Images.SetKeyName(2, "aberta.ico")
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.MaxListViewButton)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.PesquisaTextBox)
        Me.GroupBox1.Controls.Add(Me.ListView1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Busca
        Me.PictureBox1.InitialImage = My.Resources.Busca
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Ocupante)
        Me.Panel1.Controls.Add(Me.Desativada_CheckBox)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TaxaServiço)
        Me.Panel1.Controls.Add(Me.Codigo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Nome)
        Me.Panel1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Label3
        '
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
        'frmCadastroContas
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.MaximizeBox = False
        Me.Name = "frmCadastroContas"
        Me.Tag = "10101"
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents BindingNavigatorPrint2 As System.Windows.Forms.ToolStripButton
    Public WithEvents Obs As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Codigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Nome As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents TaxaServiço As System.Windows.Forms.TextBox
    Friend WithEvents Desativada_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BindingNavigatorPrint1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents MaxListViewButton As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents PesquisaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDesativarContas As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Ocupante As System.Windows.Forms.TextBox
    Friend WithEvents AlteraTaxaServico_ToolStripButton As System.Windows.Forms.ToolStripButton

End Class
