<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackup))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdBackup = New System.Windows.Forms.Button()
        Me.BancoDados = New System.Windows.Forms.TextBox()
        Me.BackupSalvar = New System.Windows.Forms.TextBox()
        Me.cmdSelecDiretorio = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdRestaurar = New System.Windows.Forms.Button()
        Me.ArquivoBackup = New System.Windows.Forms.TextBox()
        Me.cmdSelecBackup = New System.Windows.Forms.Button()
        Me.RestaurarComo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdFechar = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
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
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.cmdBackup)
        Me.GroupBox1.Controls.Add(Me.BancoDados)
        Me.GroupBox1.Controls.Add(Me.BackupSalvar)
        Me.GroupBox1.Controls.Add(Me.cmdSelecDiretorio)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'cmdBackup
        '
        Me.cmdBackup.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBackup.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.cmdBackup, "cmdBackup")
        Me.cmdBackup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBackup.Name = "cmdBackup"
        Me.ToolTip1.SetToolTip(Me.cmdBackup, resources.GetString("cmdBackup.ToolTip"))
        Me.cmdBackup.UseVisualStyleBackColor = False
        '
        'BancoDados
        '
        Me.BancoDados.AcceptsReturn = True
        Me.BancoDados.BackColor = System.Drawing.SystemColors.Window
        Me.BancoDados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BancoDados.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.BancoDados, "BancoDados")
        Me.BancoDados.ForeColor = System.Drawing.Color.Navy
        Me.BancoDados.Name = "BancoDados"
        Me.ToolTip1.SetToolTip(Me.BancoDados, resources.GetString("BancoDados.ToolTip"))
        '
        'BackupSalvar
        '
        Me.BackupSalvar.AcceptsReturn = True
        Me.BackupSalvar.BackColor = System.Drawing.SystemColors.Window
        Me.BackupSalvar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BackupSalvar.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.BackupSalvar, "BackupSalvar")
        Me.BackupSalvar.ForeColor = System.Drawing.Color.Navy
        Me.BackupSalvar.Name = "BackupSalvar"
        Me.ToolTip1.SetToolTip(Me.BackupSalvar, resources.GetString("BackupSalvar.ToolTip"))
        '
        'cmdSelecDiretorio
        '
        Me.cmdSelecDiretorio.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelecDiretorio.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelecDiretorio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelecDiretorio.Image = My.Resources.SelecionaPasta
        resources.ApplyResources(Me.cmdSelecDiretorio, "cmdSelecDiretorio")
        Me.cmdSelecDiretorio.Name = "cmdSelecDiretorio"
        Me.cmdSelecDiretorio.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdSelecDiretorio, resources.GetString("cmdSelecDiretorio.ToolTip"))
        Me.cmdSelecDiretorio.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.cmdRestaurar)
        Me.GroupBox2.Controls.Add(Me.ArquivoBackup)
        Me.GroupBox2.Controls.Add(Me.cmdSelecBackup)
        Me.GroupBox2.Controls.Add(Me.RestaurarComo)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'cmdRestaurar
        '
        Me.cmdRestaurar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRestaurar.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.cmdRestaurar, "cmdRestaurar")
        Me.cmdRestaurar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRestaurar.Name = "cmdRestaurar"
        Me.ToolTip1.SetToolTip(Me.cmdRestaurar, resources.GetString("cmdRestaurar.ToolTip"))
        Me.cmdRestaurar.UseVisualStyleBackColor = False
        '
        'ArquivoBackup
        '
        Me.ArquivoBackup.AcceptsReturn = True
        Me.ArquivoBackup.BackColor = System.Drawing.SystemColors.Window
        Me.ArquivoBackup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ArquivoBackup.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.ArquivoBackup, "ArquivoBackup")
        Me.ArquivoBackup.ForeColor = System.Drawing.Color.Navy
        Me.ArquivoBackup.Name = "ArquivoBackup"
        Me.ToolTip1.SetToolTip(Me.ArquivoBackup, resources.GetString("ArquivoBackup.ToolTip"))
        '
        'cmdSelecBackup
        '
        Me.cmdSelecBackup.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelecBackup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelecBackup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelecBackup.Image = My.Resources.SelecionaPasta
        resources.ApplyResources(Me.cmdSelecBackup, "cmdSelecBackup")
        Me.cmdSelecBackup.Name = "cmdSelecBackup"
        Me.cmdSelecBackup.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdSelecBackup, resources.GetString("cmdSelecBackup.ToolTip"))
        Me.cmdSelecBackup.UseVisualStyleBackColor = False
        '
        'RestaurarComo
        '
        Me.RestaurarComo.AcceptsReturn = True
        Me.RestaurarComo.BackColor = System.Drawing.SystemColors.Window
        Me.RestaurarComo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RestaurarComo.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.RestaurarComo, "RestaurarComo")
        Me.RestaurarComo.ForeColor = System.Drawing.Color.Navy
        Me.RestaurarComo.Name = "RestaurarComo"
        Me.ToolTip1.SetToolTip(Me.RestaurarComo, resources.GetString("RestaurarComo.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Name = "Label4"
        '
        'cmdFechar
        '
        Me.cmdFechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFechar.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.cmdFechar, "cmdFechar")
        Me.cmdFechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFechar.Name = "cmdFechar"
        Me.ToolTip1.SetToolTip(Me.cmdFechar, resources.GetString("cmdFechar.ToolTip"))
        Me.cmdFechar.UseVisualStyleBackColor = False
        '
        'frmBackup
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmdFechar)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmBackup"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdBackup As System.Windows.Forms.Button
    Public WithEvents BancoDados As System.Windows.Forms.TextBox
    Public WithEvents BackupSalvar As System.Windows.Forms.TextBox
    Public WithEvents cmdSelecDiretorio As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdRestaurar As System.Windows.Forms.Button
    Public WithEvents ArquivoBackup As System.Windows.Forms.TextBox
    Public WithEvents cmdSelecBackup As System.Windows.Forms.Button
    Public WithEvents RestaurarComo As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents cmdFechar As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
End Class
