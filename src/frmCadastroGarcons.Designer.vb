<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroGarcons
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroGarcons))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PesquisaTextBox = New System.Windows.Forms.TextBox()
        Me.Codigo = New System.Windows.Forms.TextBox()
        Me.CI = New System.Windows.Forms.TextBox()
        Me.CPF = New System.Windows.Forms.TextBox()
        Me.Nome = New System.Windows.Forms.TextBox()
        Me.MaxListViewButton = New System.Windows.Forms.Button()
        Me.Telefone = New System.Windows.Forms.TextBox()
        Me.Foto_PictureBox = New System.Windows.Forms.PictureBox()
        Me.SelecDiretorio = New System.Windows.Forms.Button()
        Me.Foto_TextBox = New System.Windows.Forms.TextBox()
        Me.Sexo_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Papel_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.BindingNavigatorPrint1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorPrint2 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorBusca = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSair = New System.Windows.Forms.ToolStripButton()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.Foto_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 150
        '
        'PesquisaTextBox
        '
        Me.PesquisaTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PesquisaTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PesquisaTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.PesquisaTextBox, "PesquisaTextBox")
        Me.PesquisaTextBox.ForeColor = System.Drawing.Color.Navy
        Me.PesquisaTextBox.Name = "PesquisaTextBox"
        Me.PesquisaTextBox.TabStop = False
        Me.PesquisaTextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PesquisaTextBox, resources.GetString("PesquisaTextBox.ToolTip"))
        '
        'Codigo
        '
        Me.Codigo.AcceptsReturn = True
        Me.Codigo.BackColor = System.Drawing.SystemColors.Info
        Me.Codigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo, "Codigo")
        Me.Codigo.ForeColor = System.Drawing.Color.Navy
        Me.Codigo.Name = "Codigo"
        Me.Codigo.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Codigo, resources.GetString("Codigo.ToolTip"))
        '
        'CI
        '
        Me.CI.BackColor = System.Drawing.SystemColors.Info
        Me.CI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.CI, "CI")
        Me.CI.ForeColor = System.Drawing.Color.Navy
        Me.CI.Name = "CI"
        Me.CI.Tag = ""
        Me.ToolTip1.SetToolTip(Me.CI, resources.GetString("CI.ToolTip"))
        '
        'CPF
        '
        Me.CPF.BackColor = System.Drawing.SystemColors.Info
        Me.CPF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.CPF, "CPF")
        Me.CPF.ForeColor = System.Drawing.Color.Navy
        Me.CPF.Name = "CPF"
        Me.CPF.Tag = ""
        Me.ToolTip1.SetToolTip(Me.CPF, resources.GetString("CPF.ToolTip"))
        '
        'Nome
        '
        Me.Nome.BackColor = System.Drawing.SystemColors.Info
        Me.Nome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome, "Nome")
        Me.Nome.ForeColor = System.Drawing.Color.Navy
        Me.Nome.Name = "Nome"
        Me.Nome.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Nome, resources.GetString("Nome.ToolTip"))
        '
        'MaxListViewButton
        '
        Me.MaxListViewButton.Image = My.Resources.Resources.MaxListView_azul
        resources.ApplyResources(Me.MaxListViewButton, "MaxListViewButton")
        Me.MaxListViewButton.Name = "MaxListViewButton"
        Me.MaxListViewButton.TabStop = False
        Me.ToolTip1.SetToolTip(Me.MaxListViewButton, resources.GetString("MaxListViewButton.ToolTip"))
        Me.MaxListViewButton.UseVisualStyleBackColor = True
        '
        'Telefone
        '
        Me.Telefone.BackColor = System.Drawing.SystemColors.Info
        Me.Telefone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Telefone, "Telefone")
        Me.Telefone.ForeColor = System.Drawing.Color.Navy
        Me.Telefone.Name = "Telefone"
        Me.ToolTip1.SetToolTip(Me.Telefone, resources.GetString("Telefone.ToolTip"))
        '
        'Foto_PictureBox
        '
        Me.Foto_PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Foto_PictureBox, "Foto_PictureBox")
        Me.Foto_PictureBox.Name = "Foto_PictureBox"
        Me.Foto_PictureBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Foto_PictureBox, resources.GetString("Foto_PictureBox.ToolTip"))
        '
        'SelecDiretorio
        '
        Me.SelecDiretorio.BackColor = System.Drawing.SystemColors.Control
        Me.SelecDiretorio.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelecDiretorio.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.SelecDiretorio, "SelecDiretorio")
        Me.SelecDiretorio.Name = "SelecDiretorio"
        Me.SelecDiretorio.TabStop = False
        Me.ToolTip1.SetToolTip(Me.SelecDiretorio, resources.GetString("SelecDiretorio.ToolTip"))
        Me.SelecDiretorio.UseVisualStyleBackColor = False
        '
        'Foto_TextBox
        '
        Me.Foto_TextBox.BackColor = System.Drawing.SystemColors.Info
        Me.Foto_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Foto_TextBox, "Foto_TextBox")
        Me.Foto_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Foto_TextBox.Name = "Foto_TextBox"
        Me.Foto_TextBox.TabStop = False
        Me.Foto_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Foto_TextBox, resources.GetString("Foto_TextBox.ToolTip"))
        '
        'Sexo_ComboBox
        '
        resources.ApplyResources(Me.Sexo_ComboBox, "Sexo_ComboBox")
        Me.Sexo_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.Sexo_ComboBox.FormattingEnabled = True
        Me.Sexo_ComboBox.Items.AddRange(New Object() {resources.GetString("Sexo_ComboBox.Items"), resources.GetString("Sexo_ComboBox.Items1")})
        Me.Sexo_ComboBox.Name = "Sexo_ComboBox"
        Me.ToolTip1.SetToolTip(Me.Sexo_ComboBox, resources.GetString("Sexo_ComboBox.ToolTip"))
        '
        'Papel_ComboBox
        '
        Me.Papel_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Papel_ComboBox, "Papel_ComboBox")
        Me.Papel_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.Papel_ComboBox.FormattingEnabled = True
        Me.Papel_ComboBox.Name = "Papel_ComboBox"
        Me.ToolTip1.SetToolTip(Me.Papel_ComboBox, resources.GetString("Papel_ComboBox.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BackColor = System.Drawing.Color.Silver
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.toolStripSeparator1, Me.ToolStripLabel1, Me.BindingNavigatorDeleteItem, Me.ToolStripLabel2, Me.toolStripSeparator2, Me.BindingNavigatorSaveItem, Me.BindingNavigatorCancela, Me.ToolStripSeparator3, Me.BindingNavigatorRefresca, Me.ToolStripSeparator4, Me.BindingNavigatorPrint1, Me.BindingNavigatorPrint2, Me.BindingNavigatorHelp, Me.ToolStripSeparator5, Me.BindingNavigatorBusca, Me.ToolStripSeparator6, Me.ToolStripLabel3, Me.BindingNavigatorSair})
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
        'BindingNavigatorPrint1
        '
        Me.BindingNavigatorPrint1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorPrint1.Image = My.Resources.Resources.Print1
        Me.BindingNavigatorPrint1.Name = "BindingNavigatorPrint1"
        resources.ApplyResources(Me.BindingNavigatorPrint1, "BindingNavigatorPrint1")
        '
        'BindingNavigatorPrint2
        '
        Me.BindingNavigatorPrint2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorPrint2.Image = My.Resources.Resources.Print2
        Me.BindingNavigatorPrint2.Name = "BindingNavigatorPrint2"
        resources.ApplyResources(Me.BindingNavigatorPrint2, "BindingNavigatorPrint2")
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
        'ListView1
        '
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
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
        Me.PictureBox1.Image = My.Resources.Resources.Busca
        Me.PictureBox1.InitialImage = My.Resources.Resources.Busca
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Papel_ComboBox)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Sexo_ComboBox)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.SelecDiretorio)
        Me.Panel1.Controls.Add(Me.Foto_PictureBox)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Telefone)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.CPF)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.CI)
        Me.Panel1.Controls.Add(Me.Codigo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Nome)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Foto_TextBox)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'frmCadastroGarcons
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.MaximizeBox = False
        Me.Name = "frmCadastroGarcons"
        Me.Tag = "20301"
        CType(Me.Foto_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Obs As System.Windows.Forms.TextBox
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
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
    Friend WithEvents BindingNavigatorPrint2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorBusca As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Public WithEvents PesquisaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MaxListViewButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Codigo As System.Windows.Forms.TextBox
    Friend WithEvents CI As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CPF As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Nome As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Telefone As System.Windows.Forms.TextBox
    Friend WithEvents BindingNavigatorPrint1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Foto_PictureBox As System.Windows.Forms.PictureBox
    Public WithEvents SelecDiretorio As System.Windows.Forms.Button
    Friend WithEvents Foto_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Sexo_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents Papel_ComboBox As ComboBox
    Public WithEvents Label8 As Label
End Class
