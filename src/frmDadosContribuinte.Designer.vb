<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDadosContribuinte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDadosContribuinte))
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
        Me.BindingNavigatorPrint = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorBusca = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Telefone = New System.Windows.Forms.TextBox()
        Me.EMail = New System.Windows.Forms.TextBox()
        Me.Bairro = New System.Windows.Forms.TextBox()
        Me.Endereço = New System.Windows.Forms.TextBox()
        Me.I_Est = New System.Windows.Forms.TextBox()
        Me.LabelCNPJ = New System.Windows.Forms.Label()
        Me.Nome = New System.Windows.Forms.TextBox()
        Me.Codigo = New System.Windows.Forms.TextBox()
        Me.I_Mun = New System.Windows.Forms.TextBox()
        Me.Fantasia = New System.Windows.Forms.TextBox()
        Me.Celular = New System.Windows.Forms.TextBox()
        Me.Complemento = New System.Windows.Forms.TextBox()
        Me.Numero = New System.Windows.Forms.TextBox()
        Me.CNPJ = New System.Windows.Forms.MaskedTextBox()
        Me.CEP = New System.Windows.Forms.MaskedTextBox()
        Me.CPF = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Municipio = New System.Windows.Forms.TextBox()
        Me.UF = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelIEst = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BackColor = System.Drawing.Color.Silver
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.CountItemFormat = "de {0}"
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.toolStripSeparator1, Me.BindingNavigatorDeleteItem, Me.toolStripSeparator2, Me.BindingNavigatorSaveItem, Me.BindingNavigatorCancela, Me.ToolStripSeparator3, Me.BindingNavigatorRefresca, Me.ToolStripSeparator4, Me.BindingNavigatorPrint, Me.BindingNavigatorHelp, Me.ToolStripSeparator5, Me.BindingNavigatorBusca, Me.ToolStripSeparator6, Me.BindingNavigatorSair})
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
        resources.ApplyResources(Me.BindingNavigatorAddNewItem, "BindingNavigatorAddNewItem")
        Me.BindingNavigatorAddNewItem.Image = My.Resources.AddNew
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        resources.ApplyResources(Me.toolStripSeparator1, "toolStripSeparator1")
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorDeleteItem, "BindingNavigatorDeleteItem")
        Me.BindingNavigatorDeleteItem.Image = My.Resources.Delete
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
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
        resources.ApplyResources(Me.BindingNavigatorRefresca, "BindingNavigatorRefresca")
        Me.BindingNavigatorRefresca.Image = My.Resources.Refresca
        Me.BindingNavigatorRefresca.Name = "BindingNavigatorRefresca"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'BindingNavigatorPrint
        '
        Me.BindingNavigatorPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorPrint, "BindingNavigatorPrint")
        Me.BindingNavigatorPrint.Image = My.Resources.Print1
        Me.BindingNavigatorPrint.Name = "BindingNavigatorPrint"
        '
        'BindingNavigatorHelp
        '
        Me.BindingNavigatorHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorHelp.Image = My.Resources.Help2
        resources.ApplyResources(Me.BindingNavigatorHelp, "BindingNavigatorHelp")
        Me.BindingNavigatorHelp.Name = "BindingNavigatorHelp"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'BindingNavigatorBusca
        '
        Me.BindingNavigatorBusca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorBusca, "BindingNavigatorBusca")
        Me.BindingNavigatorBusca.Image = My.Resources.Busca
        Me.BindingNavigatorBusca.Name = "BindingNavigatorBusca"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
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
        'Telefone
        '
        Me.Telefone.BackColor = System.Drawing.SystemColors.Window
        Me.Telefone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Telefone.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Telefone, "Telefone")
        Me.Telefone.ForeColor = System.Drawing.Color.Navy
        Me.Telefone.Name = "Telefone"
        Me.Telefone.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Telefone, resources.GetString("Telefone.ToolTip"))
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
        Me.EMail.Tag = ""
        Me.ToolTip1.SetToolTip(Me.EMail, resources.GetString("EMail.ToolTip"))
        '
        'Bairro
        '
        Me.Bairro.BackColor = System.Drawing.SystemColors.Window
        Me.Bairro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bairro.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Bairro, "Bairro")
        Me.Bairro.ForeColor = System.Drawing.Color.Navy
        Me.Bairro.Name = "Bairro"
        Me.Bairro.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Bairro, resources.GetString("Bairro.ToolTip"))
        '
        'Endereço
        '
        Me.Endereço.BackColor = System.Drawing.SystemColors.Window
        Me.Endereço.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Endereço.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Endereço, "Endereço")
        Me.Endereço.ForeColor = System.Drawing.Color.Navy
        Me.Endereço.Name = "Endereço"
        Me.Endereço.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Endereço, resources.GetString("Endereço.ToolTip"))
        '
        'I_Est
        '
        Me.I_Est.BackColor = System.Drawing.SystemColors.Window
        Me.I_Est.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.I_Est.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.I_Est, "I_Est")
        Me.I_Est.ForeColor = System.Drawing.Color.Navy
        Me.I_Est.Name = "I_Est"
        Me.ToolTip1.SetToolTip(Me.I_Est, resources.GetString("I_Est.ToolTip"))
        '
        'LabelCNPJ
        '
        resources.ApplyResources(Me.LabelCNPJ, "LabelCNPJ")
        Me.LabelCNPJ.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCNPJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCNPJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCNPJ.Name = "LabelCNPJ"
        Me.ToolTip1.SetToolTip(Me.LabelCNPJ, resources.GetString("LabelCNPJ.ToolTip"))
        '
        'Nome
        '
        Me.Nome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome, "Nome")
        Me.Nome.ForeColor = System.Drawing.Color.Navy
        Me.Nome.Name = "Nome"
        Me.Nome.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Nome, resources.GetString("Nome.ToolTip"))
        '
        'Codigo
        '
        Me.Codigo.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo, "Codigo")
        Me.Codigo.ForeColor = System.Drawing.Color.Maroon
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Codigo, resources.GetString("Codigo.ToolTip"))
        '
        'I_Mun
        '
        Me.I_Mun.BackColor = System.Drawing.SystemColors.Window
        Me.I_Mun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.I_Mun.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.I_Mun, "I_Mun")
        Me.I_Mun.ForeColor = System.Drawing.Color.Navy
        Me.I_Mun.Name = "I_Mun"
        Me.ToolTip1.SetToolTip(Me.I_Mun, resources.GetString("I_Mun.ToolTip"))
        '
        'Fantasia
        '
        Me.Fantasia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Fantasia, "Fantasia")
        Me.Fantasia.ForeColor = System.Drawing.Color.Navy
        Me.Fantasia.Name = "Fantasia"
        Me.Fantasia.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Fantasia, resources.GetString("Fantasia.ToolTip"))
        '
        'Celular
        '
        Me.Celular.BackColor = System.Drawing.SystemColors.Window
        Me.Celular.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Celular.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Celular, "Celular")
        Me.Celular.ForeColor = System.Drawing.Color.Navy
        Me.Celular.Name = "Celular"
        Me.Celular.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Celular, resources.GetString("Celular.ToolTip"))
        '
        'Complemento
        '
        Me.Complemento.BackColor = System.Drawing.SystemColors.Window
        Me.Complemento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Complemento.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Complemento, "Complemento")
        Me.Complemento.ForeColor = System.Drawing.Color.Navy
        Me.Complemento.Name = "Complemento"
        Me.ToolTip1.SetToolTip(Me.Complemento, resources.GetString("Complemento.ToolTip"))
        '
        'Numero
        '
        Me.Numero.BackColor = System.Drawing.SystemColors.Window
        Me.Numero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Numero.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Numero, "Numero")
        Me.Numero.ForeColor = System.Drawing.Color.Navy
        Me.Numero.Name = "Numero"
        Me.Numero.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Numero, resources.GetString("Numero.ToolTip"))
        '
        'CNPJ
        '
        Me.CNPJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.CNPJ, "CNPJ")
        Me.CNPJ.ForeColor = System.Drawing.Color.Navy
        Me.CNPJ.Name = "CNPJ"
        Me.CNPJ.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.CNPJ, resources.GetString("CNPJ.ToolTip"))
        '
        'CEP
        '
        Me.CEP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.CEP, "CEP")
        Me.CEP.ForeColor = System.Drawing.Color.Navy
        Me.CEP.Name = "CEP"
        Me.CEP.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.CEP, resources.GetString("CEP.ToolTip"))
        '
        'CPF
        '
        Me.CPF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.CPF, "CPF")
        Me.CPF.ForeColor = System.Drawing.Color.Navy
        Me.CPF.Name = "CPF"
        Me.CPF.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.CPF, resources.GetString("CPF.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Municipio
        '
        Me.Municipio.BackColor = System.Drawing.SystemColors.Window
        Me.Municipio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Municipio.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Municipio, "Municipio")
        Me.Municipio.ForeColor = System.Drawing.Color.Navy
        Me.Municipio.Name = "Municipio"
        Me.Municipio.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Municipio, resources.GetString("Municipio.ToolTip"))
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
        Me.UF.Tag = ""
        Me.ToolTip1.SetToolTip(Me.UF, resources.GetString("UF.ToolTip"))
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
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
        Me.Panel1.Controls.Add(Me.UF)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Municipio)
        Me.Panel1.Controls.Add(Me.CPF)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CNPJ)
        Me.Panel1.Controls.Add(Me.Complemento)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Numero)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.CEP)
        Me.Panel1.Controls.Add(Me.Celular)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Fantasia)
        Me.Panel1.Controls.Add(Me.I_Mun)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Telefone)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.EMail)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Bairro)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Endereço)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.I_Est)
        Me.Panel1.Controls.Add(Me.LabelIEst)
        Me.Panel1.Controls.Add(Me.LabelCNPJ)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Nome)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Codigo)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Name = "Label14"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Name = "Label18"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Name = "Label16"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Name = "Label13"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Name = "Label9"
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
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Name = "Label4"
        '
        'LabelIEst
        '
        resources.ApplyResources(Me.LabelIEst, "LabelIEst")
        Me.LabelIEst.BackColor = System.Drawing.SystemColors.Control
        Me.LabelIEst.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelIEst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelIEst.Name = "LabelIEst"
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
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'frmDadosContribuinte
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmDadosContribuinte"
        Me.Tag = "10101"
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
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
    Friend WithEvents BindingNavigatorPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Obs As System.Windows.Forms.TextBox
    Public WithEvents Telefone As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents EMail As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Bairro As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Endereço As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents I_Est As System.Windows.Forms.TextBox
    Public WithEvents LabelIEst As System.Windows.Forms.Label
    Public WithEvents LabelCNPJ As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Nome As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents Codigo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Fantasia As System.Windows.Forms.TextBox
    Public WithEvents I_Mun As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Celular As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CEP As System.Windows.Forms.MaskedTextBox
    Public WithEvents Complemento As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Numero As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents CNPJ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents CPF As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Municipio As System.Windows.Forms.TextBox
    Public WithEvents UF As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
End Class
