<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuadroDesativadas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuadroDesativadas))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AtivarConta_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NomeConta_ToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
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
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AtivarConta_ToolStripMenuItem, Me.NomeConta_ToolStripTextBox})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ToolTip1.SetToolTip(Me.ContextMenuStrip1, resources.GetString("ContextMenuStrip1.ToolTip"))
        '
        'AtivarConta_ToolStripMenuItem
        '
        Me.AtivarConta_ToolStripMenuItem.AccessibleDescription = Nothing
        Me.AtivarConta_ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.AtivarConta_ToolStripMenuItem, "AtivarConta_ToolStripMenuItem")
        Me.AtivarConta_ToolStripMenuItem.BackgroundImage = Nothing
        Me.AtivarConta_ToolStripMenuItem.Image = My.Resources.Conta
        Me.AtivarConta_ToolStripMenuItem.Name = "AtivarConta_ToolStripMenuItem"
        Me.AtivarConta_ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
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
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "fechada.ico")
        Me.ImageList1.Images.SetKeyName(1, "ContaDesativada.ico")
        '
        'frmQuadroDesativadas
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.ListView1)
        Me.Font = Nothing
        Me.Icon = Nothing
        Me.Name = "frmQuadroDesativadas"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AtivarConta_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NomeConta_ToolStripTextBox As System.Windows.Forms.ToolStripTextBox
End Class
