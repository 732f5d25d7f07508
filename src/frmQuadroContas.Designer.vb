Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuadroContas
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
    Friend WithEvents ListView1 As System.Windows.Forms.ListView

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuadroContas))
        Me.ListView1 = New System.Windows.Forms.ListView()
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
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.AccessibleDescription = Nothing
        Me.ListView1.AccessibleName = Nothing
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListView1.BackgroundImage = Nothing
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Font = Nothing
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ToolTip1.SetToolTip(Me.ListView1, resources.GetString("ListView1.ToolTip"))
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.AccessibleDescription = Nothing
        Me.ContextMenuStrip1.AccessibleName = Nothing
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        Me.ContextMenuStrip1.BackgroundImage = Nothing
        Me.ContextMenuStrip1.Font = Nothing
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Resumo_ToolStripMenuItem, Me.Imprimir_ToolStripMenuItem, Me.TransfereConta_ToolStripMenuItem, Me.NomeConta_ToolStripMenuItem, Me.NomeConta_ToolStripTextBox})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ToolTip1.SetToolTip(Me.ContextMenuStrip1, resources.GetString("ContextMenuStrip1.ToolTip"))
        '
        'Resumo_ToolStripMenuItem
        '
        Me.Resumo_ToolStripMenuItem.AccessibleDescription = Nothing
        Me.Resumo_ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.Resumo_ToolStripMenuItem, "Resumo_ToolStripMenuItem")
        Me.Resumo_ToolStripMenuItem.BackgroundImage = Nothing
        Me.Resumo_ToolStripMenuItem.Image = My.Resources.Resources.Resumo
        Me.Resumo_ToolStripMenuItem.Name = "Resumo_ToolStripMenuItem"
        Me.Resumo_ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'Imprimir_ToolStripMenuItem
        '
        Me.Imprimir_ToolStripMenuItem.AccessibleDescription = Nothing
        Me.Imprimir_ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.Imprimir_ToolStripMenuItem, "Imprimir_ToolStripMenuItem")
        Me.Imprimir_ToolStripMenuItem.BackgroundImage = Nothing
        Me.Imprimir_ToolStripMenuItem.Image = My.Resources.Resources.Print5
        Me.Imprimir_ToolStripMenuItem.Name = "Imprimir_ToolStripMenuItem"
        Me.Imprimir_ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'TransfereConta_ToolStripMenuItem
        '
        Me.TransfereConta_ToolStripMenuItem.AccessibleDescription = Nothing
        Me.TransfereConta_ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.TransfereConta_ToolStripMenuItem, "TransfereConta_ToolStripMenuItem")
        Me.TransfereConta_ToolStripMenuItem.BackgroundImage = Nothing
        Me.TransfereConta_ToolStripMenuItem.Image = My.Resources.Resources.VarinhaMagica
        Me.TransfereConta_ToolStripMenuItem.Name = "TransfereConta_ToolStripMenuItem"
        Me.TransfereConta_ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'NomeConta_ToolStripMenuItem
        '
        Me.NomeConta_ToolStripMenuItem.AccessibleDescription = Nothing
        Me.NomeConta_ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.NomeConta_ToolStripMenuItem, "NomeConta_ToolStripMenuItem")
        Me.NomeConta_ToolStripMenuItem.BackgroundImage = Nothing
        Me.NomeConta_ToolStripMenuItem.Image = My.Resources.Resources.Conta
        Me.NomeConta_ToolStripMenuItem.Name = "NomeConta_ToolStripMenuItem"
        Me.NomeConta_ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'NomeConta_ToolStripTextBox
        '
        Me.NomeConta_ToolStripTextBox.AccessibleDescription = Nothing
        Me.NomeConta_ToolStripTextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.NomeConta_ToolStripTextBox, "NomeConta_ToolStripTextBox")
        Me.NomeConta_ToolStripTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.NomeConta_ToolStripTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NomeConta_ToolStripTextBox.Name = "NomeConta_ToolStripTextBox"
        Me.NomeConta_ToolStripTextBox.Tag = "-1"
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
        'frmQuadroContas
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.ListView1)
        Me.Font = Nothing
        Me.KeyPreview = True
        Me.Name = "frmQuadroContas"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Resumo_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Imprimir_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransfereConta_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NomeConta_ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NomeConta_ToolStripTextBox As ToolStripTextBox
End Class
