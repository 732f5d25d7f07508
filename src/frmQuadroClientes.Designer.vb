<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuadroClientes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuadroClientes))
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
        Me.SelecionarGarcom_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.RemoveClienteSemMov_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.RefrescaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.SairToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BackColor = System.Drawing.Color.Silver
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.CountItemFormat = "de {0}"
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripMargin = New System.Windows.Forms.Padding(6)
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToopStripSeparator1, Me.CodigoCliente_ToolStripTextBox, Me.ToolStripSeparator1, Me.Ok_ToolStripButton, Me.ToopStripSeparator2, Me.LerCliente_ToolStripButton, Me.ToopStripSeparator3, Me.CadastroClientes_ToolStripButton, Me.ToopStripSeparator4, Me.ContaCorrente_ToolStripButton, Me.ToopStripSeparator5, Me.SelecionarGarcom_ToolStripButton, Me.ToolStripSeparator6, Me.RemoveClienteSemMov_ToolStripButton, Me.ToolStripSeparator7, Me.RefrescaToolStripButton, Me.ToolStripSeparator8, Me.HelpToolStripButton, Me.ToolStripSeparator2, Me.ToolStripLabel3, Me.SairToolStripButton})
        resources.ApplyResources(Me.BindingNavigator1, "BindingNavigator1")
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.TabStop = True
        '
        'ToopStripSeparator1
        '
        Me.ToopStripSeparator1.Name = "ToopStripSeparator1"
        resources.ApplyResources(Me.ToopStripSeparator1, "ToopStripSeparator1")
        '
        'CodigoCliente_ToolStripTextBox
        '
        resources.ApplyResources(Me.CodigoCliente_ToolStripTextBox, "CodigoCliente_ToolStripTextBox")
        Me.CodigoCliente_ToolStripTextBox.Name = "CodigoCliente_ToolStripTextBox"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'Ok_ToolStripButton
        '
        Me.Ok_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Ok_ToolStripButton.Image = My.Resources.ButtonOk
        resources.ApplyResources(Me.Ok_ToolStripButton, "Ok_ToolStripButton")
        Me.Ok_ToolStripButton.Name = "Ok_ToolStripButton"
        '
        'ToopStripSeparator2
        '
        Me.ToopStripSeparator2.Name = "ToopStripSeparator2"
        resources.ApplyResources(Me.ToopStripSeparator2, "ToopStripSeparator2")
        '
        'LerCliente_ToolStripButton
        '
        Me.LerCliente_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LerCliente_ToolStripButton.Image = My.Resources.Pesquisa
        resources.ApplyResources(Me.LerCliente_ToolStripButton, "LerCliente_ToolStripButton")
        Me.LerCliente_ToolStripButton.Name = "LerCliente_ToolStripButton"
        '
        'ToopStripSeparator3
        '
        Me.ToopStripSeparator3.Name = "ToopStripSeparator3"
        resources.ApplyResources(Me.ToopStripSeparator3, "ToopStripSeparator3")
        '
        'CadastroClientes_ToolStripButton
        '
        Me.CadastroClientes_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CadastroClientes_ToolStripButton.Image = My.Resources.CadastroDeClientes
        resources.ApplyResources(Me.CadastroClientes_ToolStripButton, "CadastroClientes_ToolStripButton")
        Me.CadastroClientes_ToolStripButton.Name = "CadastroClientes_ToolStripButton"
        '
        'ToopStripSeparator4
        '
        Me.ToopStripSeparator4.Name = "ToopStripSeparator4"
        resources.ApplyResources(Me.ToopStripSeparator4, "ToopStripSeparator4")
        '
        'ContaCorrente_ToolStripButton
        '
        Me.ContaCorrente_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ContaCorrente_ToolStripButton.Image = My.Resources.ContaCorrente
        resources.ApplyResources(Me.ContaCorrente_ToolStripButton, "ContaCorrente_ToolStripButton")
        Me.ContaCorrente_ToolStripButton.Name = "ContaCorrente_ToolStripButton"
        '
        'ToopStripSeparator5
        '
        Me.ToopStripSeparator5.Name = "ToopStripSeparator5"
        resources.ApplyResources(Me.ToopStripSeparator5, "ToopStripSeparator5")
        '
        'SelecionarGarcom_ToolStripButton
        '
        Me.SelecionarGarcom_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SelecionarGarcom_ToolStripButton.Image = My.Resources.Garcom
        resources.ApplyResources(Me.SelecionarGarcom_ToolStripButton, "SelecionarGarcom_ToolStripButton")
        Me.SelecionarGarcom_ToolStripButton.Name = "SelecionarGarcom_ToolStripButton"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'RemoveClienteSemMov_ToolStripButton
        '
        Me.RemoveClienteSemMov_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RemoveClienteSemMov_ToolStripButton.Image = My.Resources.Limpa
        resources.ApplyResources(Me.RemoveClienteSemMov_ToolStripButton, "RemoveClienteSemMov_ToolStripButton")
        Me.RemoveClienteSemMov_ToolStripButton.Name = "RemoveClienteSemMov_ToolStripButton"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'RefrescaToolStripButton
        '
        Me.RefrescaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RefrescaToolStripButton.Image = My.Resources.Refresca
        resources.ApplyResources(Me.RefrescaToolStripButton, "RefrescaToolStripButton")
        Me.RefrescaToolStripButton.Name = "RefrescaToolStripButton"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = My.Resources.Help2
        resources.ApplyResources(Me.HelpToolStripButton, "HelpToolStripButton")
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        '
        'SairToolStripButton
        '
        resources.ApplyResources(Me.SairToolStripButton, "SairToolStripButton")
        Me.SairToolStripButton.ForeColor = System.Drawing.Color.MediumBlue
        Me.SairToolStripButton.Image = My.Resources.Sair
        Me.SairToolStripButton.Name = "SairToolStripButton"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.FullRowSelect = True
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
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
        'frmQuadroClientes
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmQuadroClientes"
        Me.Tag = ""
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
    Friend WithEvents ToopStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToopStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LerCliente_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToopStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToopStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefrescaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents SairToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RemoveClienteSemMov_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CodigoCliente_ToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents CadastroClientes_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SelecionarGarcom_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Ok_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContaCorrente_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

End Class
