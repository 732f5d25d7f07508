<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroItensCaixa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroItensCaixa))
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
        Me.Id_TextBox = New System.Windows.Forms.TextBox()
        Me.Nome_TextBox = New System.Windows.Forms.TextBox()
        Me.Desativado_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Ordem_TextBox = New System.Windows.Forms.TextBox()
        Me.SomarNoCaixa_CheckBox = New System.Windows.Forms.CheckBox()
        Me.RetiradaParcial_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Retificador_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ContaCorrente_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ValeTroco_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ExtraConta_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Desconto_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.BindingNavigator1.CountItemFormat = "de {0}"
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
        'BindingNavigatorPrint
        '
        Me.BindingNavigatorPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorPrint, "BindingNavigatorPrint")
        Me.BindingNavigatorPrint.Image = My.Resources.Resources.Print1
        Me.BindingNavigatorPrint.Name = "BindingNavigatorPrint"
        '
        'BindingNavigatorHelp
        '
        Me.BindingNavigatorHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorHelp.Image = My.Resources.Resources.Help2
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
        Me.BindingNavigatorBusca.Image = My.Resources.Resources.Busca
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
        Me.BindingNavigatorSair.Image = My.Resources.Resources.Sair
        Me.BindingNavigatorSair.Name = "BindingNavigatorSair"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 150
        '
        'Id_TextBox
        '
        Me.Id_TextBox.AcceptsReturn = True
        Me.Id_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Id_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Id_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Id_TextBox, "Id_TextBox")
        Me.Id_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Id_TextBox.Name = "Id_TextBox"
        Me.ToolTip1.SetToolTip(Me.Id_TextBox, resources.GetString("Id_TextBox.ToolTip"))
        '
        'Nome_TextBox
        '
        Me.Nome_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Nome_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome_TextBox, "Nome_TextBox")
        Me.Nome_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Nome_TextBox.Name = "Nome_TextBox"
        Me.ToolTip1.SetToolTip(Me.Nome_TextBox, resources.GetString("Nome_TextBox.ToolTip"))
        '
        'Desativado_CheckBox
        '
        resources.ApplyResources(Me.Desativado_CheckBox, "Desativado_CheckBox")
        Me.Desativado_CheckBox.Name = "Desativado_CheckBox"
        Me.ToolTip1.SetToolTip(Me.Desativado_CheckBox, resources.GetString("Desativado_CheckBox.ToolTip"))
        Me.Desativado_CheckBox.UseVisualStyleBackColor = True
        '
        'Ordem_TextBox
        '
        Me.Ordem_TextBox.AcceptsReturn = True
        Me.Ordem_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Ordem_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ordem_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Ordem_TextBox, "Ordem_TextBox")
        Me.Ordem_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Ordem_TextBox.Name = "Ordem_TextBox"
        Me.ToolTip1.SetToolTip(Me.Ordem_TextBox, resources.GetString("Ordem_TextBox.ToolTip"))
        '
        'SomarNoCaixa_CheckBox
        '
        resources.ApplyResources(Me.SomarNoCaixa_CheckBox, "SomarNoCaixa_CheckBox")
        Me.SomarNoCaixa_CheckBox.Name = "SomarNoCaixa_CheckBox"
        Me.ToolTip1.SetToolTip(Me.SomarNoCaixa_CheckBox, resources.GetString("SomarNoCaixa_CheckBox.ToolTip"))
        Me.SomarNoCaixa_CheckBox.UseVisualStyleBackColor = True
        '
        'RetiradaParcial_CheckBox
        '
        resources.ApplyResources(Me.RetiradaParcial_CheckBox, "RetiradaParcial_CheckBox")
        Me.RetiradaParcial_CheckBox.Name = "RetiradaParcial_CheckBox"
        Me.ToolTip1.SetToolTip(Me.RetiradaParcial_CheckBox, resources.GetString("RetiradaParcial_CheckBox.ToolTip"))
        Me.RetiradaParcial_CheckBox.UseVisualStyleBackColor = True
        '
        'Retificador_CheckBox
        '
        resources.ApplyResources(Me.Retificador_CheckBox, "Retificador_CheckBox")
        Me.Retificador_CheckBox.Name = "Retificador_CheckBox"
        Me.ToolTip1.SetToolTip(Me.Retificador_CheckBox, resources.GetString("Retificador_CheckBox.ToolTip"))
        Me.Retificador_CheckBox.UseVisualStyleBackColor = True
        '
        'ContaCorrente_CheckBox
        '
        resources.ApplyResources(Me.ContaCorrente_CheckBox, "ContaCorrente_CheckBox")
        Me.ContaCorrente_CheckBox.Name = "ContaCorrente_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ContaCorrente_CheckBox, resources.GetString("ContaCorrente_CheckBox.ToolTip"))
        Me.ContaCorrente_CheckBox.UseVisualStyleBackColor = True
        '
        'ValeTroco_CheckBox
        '
        resources.ApplyResources(Me.ValeTroco_CheckBox, "ValeTroco_CheckBox")
        Me.ValeTroco_CheckBox.Name = "ValeTroco_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ValeTroco_CheckBox, resources.GetString("ValeTroco_CheckBox.ToolTip"))
        Me.ValeTroco_CheckBox.UseVisualStyleBackColor = True
        '
        'ExtraConta_CheckBox
        '
        resources.ApplyResources(Me.ExtraConta_CheckBox, "ExtraConta_CheckBox")
        Me.ExtraConta_CheckBox.Name = "ExtraConta_CheckBox"
        Me.ToolTip1.SetToolTip(Me.ExtraConta_CheckBox, resources.GetString("ExtraConta_CheckBox.ToolTip"))
        Me.ExtraConta_CheckBox.UseVisualStyleBackColor = True
        '
        'Desconto_CheckBox
        '
        resources.ApplyResources(Me.Desconto_CheckBox, "Desconto_CheckBox")
        Me.Desconto_CheckBox.Name = "Desconto_CheckBox"
        Me.ToolTip1.SetToolTip(Me.Desconto_CheckBox, resources.GetString("Desconto_CheckBox.ToolTip"))
        Me.Desconto_CheckBox.UseVisualStyleBackColor = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Info
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListView1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.Desativado_CheckBox)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Ordem_TextBox)
        Me.Panel1.Controls.Add(Me.Id_TextBox)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Nome_TextBox)
        Me.Panel1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Desconto_CheckBox)
        Me.GroupBox2.Controls.Add(Me.ExtraConta_CheckBox)
        Me.GroupBox2.Controls.Add(Me.ValeTroco_CheckBox)
        Me.GroupBox2.Controls.Add(Me.ContaCorrente_CheckBox)
        Me.GroupBox2.Controls.Add(Me.Retificador_CheckBox)
        Me.GroupBox2.Controls.Add(Me.RetiradaParcial_CheckBox)
        Me.GroupBox2.Controls.Add(Me.SomarNoCaixa_CheckBox)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "0"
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
        'BindingSource1
        '
        '
        'frmCadastroItensCaixa
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.MaximizeBox = False
        Me.Name = "frmCadastroItensCaixa"
        Me.Tag = "20501"
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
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
    Public WithEvents Id_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Nome_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Ordem_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Desativado_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ExtraConta_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ValeTroco_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ContaCorrente_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Retificador_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RetiradaParcial_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SomarNoCaixa_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Desconto_CheckBox As System.Windows.Forms.CheckBox

End Class
