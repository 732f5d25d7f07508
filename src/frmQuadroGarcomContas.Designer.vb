<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuadroGarcomContas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuadroGarcomContas))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Resumo_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Imprimir_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransfereConta_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NomeConta_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NomeConta_ToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListView1)
        Me.SplitContainer1.Panel1.Tag = "1"
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListView2)
        Me.SplitContainer1.Panel2.Tag = "2"
        Me.SplitContainer1.TabStop = False
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.Name = "ListView1"
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ListView2
        '
        Me.ListView2.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListView2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView2.ContextMenuStrip = Me.ContextMenuStrip1
        resources.ApplyResources(Me.ListView2, "ListView2")
        Me.ListView2.MultiSelect = False
        Me.ListView2.Name = "ListView2"
        Me.ListView2.UseCompatibleStateImageBehavior = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Resumo_ToolStripMenuItem, Me.Imprimir_ToolStripMenuItem, Me.TransfereConta_ToolStripMenuItem, Me.NomeConta_ToolStripMenuItem, Me.NomeConta_ToolStripTextBox})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'Resumo_ToolStripMenuItem
        '
        Me.Resumo_ToolStripMenuItem.Image = My.Resources.Resources.Resumo
        Me.Resumo_ToolStripMenuItem.Name = "Resumo_ToolStripMenuItem"
        resources.ApplyResources(Me.Resumo_ToolStripMenuItem, "Resumo_ToolStripMenuItem")
        '
        'Imprimir_ToolStripMenuItem
        '
        Me.Imprimir_ToolStripMenuItem.Image = My.Resources.Resources.Print5
        Me.Imprimir_ToolStripMenuItem.Name = "Imprimir_ToolStripMenuItem"
        resources.ApplyResources(Me.Imprimir_ToolStripMenuItem, "Imprimir_ToolStripMenuItem")
        '
        'TransfereConta_ToolStripMenuItem
        '
        Me.TransfereConta_ToolStripMenuItem.Image = My.Resources.Resources.VarinhaMagica
        Me.TransfereConta_ToolStripMenuItem.Name = "TransfereConta_ToolStripMenuItem"
        resources.ApplyResources(Me.TransfereConta_ToolStripMenuItem, "TransfereConta_ToolStripMenuItem")
        '
        'NomeConta_ToolStripMenuItem
        '
        Me.NomeConta_ToolStripMenuItem.Image = My.Resources.Resources.Conta
        Me.NomeConta_ToolStripMenuItem.Name = "NomeConta_ToolStripMenuItem"
        resources.ApplyResources(Me.NomeConta_ToolStripMenuItem, "NomeConta_ToolStripMenuItem")
        '
        'NomeConta_ToolStripTextBox
        '
        Me.NomeConta_ToolStripTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.NomeConta_ToolStripTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.NomeConta_ToolStripTextBox, "NomeConta_ToolStripTextBox")
        Me.NomeConta_ToolStripTextBox.Name = "NomeConta_ToolStripTextBox"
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
        'frmQuadroGarcomContas
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.KeyPreview = True
        Me.Name = "frmQuadroGarcomContas"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Resumo_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Imprimir_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransfereConta_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NomeConta_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NomeConta_ToolStripTextBox As System.Windows.Forms.ToolStripTextBox
End Class
