<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuadroGarcomClientes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuadroGarcomClientes))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToopStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CodigoCliente_ToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Ok_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToopStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.LerCliente_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToopStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CadastroClientes_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToopStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContaCorrente_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToopStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.RemoveClienteSemMov_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.RefrescaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.SairToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.AccessibleDescription = Nothing
        Me.SplitContainer1.AccessibleName = Nothing
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.BackgroundImage = Nothing
        Me.SplitContainer1.Font = Nothing
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AccessibleDescription = Nothing
        Me.SplitContainer1.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.BackgroundImage = Nothing
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListView1)
        Me.SplitContainer1.Panel1.Font = Nothing
        Me.SplitContainer1.Panel1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.SplitContainer1.Panel1, resources.GetString("SplitContainer1.Panel1.ToolTip"))
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AccessibleDescription = Nothing
        Me.SplitContainer1.Panel2.AccessibleName = Nothing
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.BackgroundImage = Nothing
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListView2)
        Me.SplitContainer1.Panel2.Font = Nothing
        Me.SplitContainer1.Panel2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.SplitContainer1.Panel2, resources.GetString("SplitContainer1.Panel2.ToolTip"))
        Me.SplitContainer1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.SplitContainer1, resources.GetString("SplitContainer1.ToolTip"))
        '
        'ListView1
        '
        Me.ListView1.AccessibleDescription = Nothing
        Me.ListView1.AccessibleName = Nothing
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.BackgroundImage = Nothing
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Font = Nothing
        Me.ListView1.Name = "ListView1"
        Me.ToolTip1.SetToolTip(Me.ListView1, resources.GetString("ListView1.ToolTip"))
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ListView2
        '
        Me.ListView2.AccessibleDescription = Nothing
        Me.ListView2.AccessibleName = Nothing
        resources.ApplyResources(Me.ListView2, "ListView2")
        Me.ListView2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListView2.BackgroundImage = Nothing
        Me.ListView2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView2.FullRowSelect = True
        Me.ListView2.MultiSelect = False
        Me.ListView2.Name = "ListView2"
        Me.ToolTip1.SetToolTip(Me.ListView2, resources.GetString("ListView2.ToolTip"))
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AccessibleDescription = Nothing
        Me.BindingNavigator1.AccessibleName = Nothing
        Me.BindingNavigator1.AddNewItem = Nothing
        resources.ApplyResources(Me.BindingNavigator1, "BindingNavigator1")
        Me.BindingNavigator1.BackColor = System.Drawing.Color.Silver
        Me.BindingNavigator1.BackgroundImage = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.CountItemFormat = "de {0}"
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Font = Nothing
        Me.BindingNavigator1.GripMargin = New System.Windows.Forms.Padding(6, 6, 250, 6)
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToopStripSeparator1, Me.CodigoCliente_ToolStripTextBox, Me.ToolStripSeparator1, Me.Ok_ToolStripButton, Me.ToopStripSeparator2, Me.LerCliente_ToolStripButton, Me.ToopStripSeparator3, Me.CadastroClientes_ToolStripButton, Me.ToopStripSeparator4, Me.ContaCorrente_ToolStripButton, Me.ToopStripSeparator5, Me.RemoveClienteSemMov_ToolStripButton, Me.ToolStripSeparator6, Me.RefrescaToolStripButton, Me.ToolStripSeparator7, Me.HelpToolStripButton, Me.ToolStripSeparator2, Me.ToolStripLabel3, Me.SairToolStripButton})
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.BindingNavigator1, resources.GetString("BindingNavigator1.ToolTip"))
        '
        'ToopStripSeparator1
        '
        Me.ToopStripSeparator1.AccessibleDescription = Nothing
        Me.ToopStripSeparator1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToopStripSeparator1, "ToopStripSeparator1")
        Me.ToopStripSeparator1.Name = "ToopStripSeparator1"
        '
        'CodigoCliente_ToolStripTextBox
        '
        Me.CodigoCliente_ToolStripTextBox.AccessibleDescription = Nothing
        Me.CodigoCliente_ToolStripTextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.CodigoCliente_ToolStripTextBox, "CodigoCliente_ToolStripTextBox")
        Me.CodigoCliente_ToolStripTextBox.Name = "CodigoCliente_ToolStripTextBox"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AccessibleDescription = Nothing
        Me.ToolStripSeparator1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'Ok_ToolStripButton
        '
        Me.Ok_ToolStripButton.AccessibleDescription = Nothing
        Me.Ok_ToolStripButton.AccessibleName = Nothing
        resources.ApplyResources(Me.Ok_ToolStripButton, "Ok_ToolStripButton")
        Me.Ok_ToolStripButton.BackgroundImage = Nothing
        Me.Ok_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Ok_ToolStripButton.Image = My.Resources.Resources.ButtonOk
        Me.Ok_ToolStripButton.Name = "Ok_ToolStripButton"
        '
        'ToopStripSeparator2
        '
        Me.ToopStripSeparator2.AccessibleDescription = Nothing
        Me.ToopStripSeparator2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToopStripSeparator2, "ToopStripSeparator2")
        Me.ToopStripSeparator2.Name = "ToopStripSeparator2"
        '
        'LerCliente_ToolStripButton
        '
        Me.LerCliente_ToolStripButton.AccessibleDescription = Nothing
        Me.LerCliente_ToolStripButton.AccessibleName = Nothing
        resources.ApplyResources(Me.LerCliente_ToolStripButton, "LerCliente_ToolStripButton")
        Me.LerCliente_ToolStripButton.BackgroundImage = Nothing
        Me.LerCliente_ToolStripButton.Image = My.Resources.Resources.Pesquisa
        Me.LerCliente_ToolStripButton.Name = "LerCliente_ToolStripButton"
        '
        'ToopStripSeparator3
        '
        Me.ToopStripSeparator3.AccessibleDescription = Nothing
        Me.ToopStripSeparator3.AccessibleName = Nothing
        resources.ApplyResources(Me.ToopStripSeparator3, "ToopStripSeparator3")
        Me.ToopStripSeparator3.Name = "ToopStripSeparator3"
        '
        'CadastroClientes_ToolStripButton
        '
        Me.CadastroClientes_ToolStripButton.AccessibleDescription = Nothing
        Me.CadastroClientes_ToolStripButton.AccessibleName = Nothing
        resources.ApplyResources(Me.CadastroClientes_ToolStripButton, "CadastroClientes_ToolStripButton")
        Me.CadastroClientes_ToolStripButton.BackgroundImage = Nothing
        Me.CadastroClientes_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CadastroClientes_ToolStripButton.Image = My.Resources.Resources.CadastroDeClientes
        Me.CadastroClientes_ToolStripButton.Name = "CadastroClientes_ToolStripButton"
        '
        'ToopStripSeparator4
        '
        Me.ToopStripSeparator4.AccessibleDescription = Nothing
        Me.ToopStripSeparator4.AccessibleName = Nothing
        resources.ApplyResources(Me.ToopStripSeparator4, "ToopStripSeparator4")
        Me.ToopStripSeparator4.Name = "ToopStripSeparator4"
        '
        'ContaCorrente_ToolStripButton
        '
        Me.ContaCorrente_ToolStripButton.AccessibleDescription = Nothing
        Me.ContaCorrente_ToolStripButton.AccessibleName = Nothing
        resources.ApplyResources(Me.ContaCorrente_ToolStripButton, "ContaCorrente_ToolStripButton")
        Me.ContaCorrente_ToolStripButton.BackgroundImage = Nothing
        Me.ContaCorrente_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ContaCorrente_ToolStripButton.Image = My.Resources.Resources.ContaCorrente
        Me.ContaCorrente_ToolStripButton.Name = "ContaCorrente_ToolStripButton"
        '
        'ToopStripSeparator5
        '
        Me.ToopStripSeparator5.AccessibleDescription = Nothing
        Me.ToopStripSeparator5.AccessibleName = Nothing
        resources.ApplyResources(Me.ToopStripSeparator5, "ToopStripSeparator5")
        Me.ToopStripSeparator5.Name = "ToopStripSeparator5"
        '
        'RemoveClienteSemMov_ToolStripButton
        '
        Me.RemoveClienteSemMov_ToolStripButton.AccessibleDescription = Nothing
        Me.RemoveClienteSemMov_ToolStripButton.AccessibleName = Nothing
        resources.ApplyResources(Me.RemoveClienteSemMov_ToolStripButton, "RemoveClienteSemMov_ToolStripButton")
        Me.RemoveClienteSemMov_ToolStripButton.BackgroundImage = Nothing
        Me.RemoveClienteSemMov_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RemoveClienteSemMov_ToolStripButton.Image = My.Resources.Resources.Limpa
        Me.RemoveClienteSemMov_ToolStripButton.Name = "RemoveClienteSemMov_ToolStripButton"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.AccessibleDescription = Nothing
        Me.ToolStripSeparator6.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'RefrescaToolStripButton
        '
        Me.RefrescaToolStripButton.AccessibleDescription = Nothing
        Me.RefrescaToolStripButton.AccessibleName = Nothing
        resources.ApplyResources(Me.RefrescaToolStripButton, "RefrescaToolStripButton")
        Me.RefrescaToolStripButton.BackgroundImage = Nothing
        Me.RefrescaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RefrescaToolStripButton.Image = My.Resources.Resources.Refresca
        Me.RefrescaToolStripButton.Name = "RefrescaToolStripButton"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.AccessibleDescription = Nothing
        Me.ToolStripSeparator7.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.AccessibleDescription = Nothing
        Me.HelpToolStripButton.AccessibleName = Nothing
        resources.ApplyResources(Me.HelpToolStripButton, "HelpToolStripButton")
        Me.HelpToolStripButton.BackgroundImage = Nothing
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = My.Resources.Resources.Help2
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AccessibleDescription = Nothing
        Me.ToolStripSeparator2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.AccessibleDescription = Nothing
        Me.ToolStripLabel3.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        Me.ToolStripLabel3.BackgroundImage = Nothing
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        '
        'SairToolStripButton
        '
        Me.SairToolStripButton.AccessibleDescription = Nothing
        Me.SairToolStripButton.AccessibleName = Nothing
        resources.ApplyResources(Me.SairToolStripButton, "SairToolStripButton")
        Me.SairToolStripButton.BackgroundImage = Nothing
        Me.SairToolStripButton.ForeColor = System.Drawing.Color.MediumBlue
        Me.SairToolStripButton.Image = My.Resources.Resources.Sair
        Me.SairToolStripButton.Name = "SairToolStripButton"
        '
        'Timer1
        '
        Me.Timer1.Interval = 30000
        Me.Timer1.Tag = "0"
        '
        'Timer2
        '
        Me.Timer2.Interval = 60000
        Me.Timer2.Tag = "0"
        '
        'Timer3
        '
        Me.Timer3.Interval = 60000
        Me.Timer3.Tag = "0"
        '
        'frmQuadroGarcomClientes
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.Font = Nothing
        Me.Icon = Nothing
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmQuadroGarcomClientes"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToopStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CodigoCliente_ToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToopStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LerCliente_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToopStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CadastroClientes_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToopStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToopStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveClienteSemMov_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefrescaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents SairToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Ok_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContaCorrente_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
