<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgendaBackup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgendaBackup))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.HoraFim = New System.Windows.Forms.MaskedTextBox()
        Me.HoraIni = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SelecionaPasta = New System.Windows.Forms.Button()
        Me.SalvarBackupEm = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Domingo_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Sabado_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Sexta_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Quinta_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Quarta_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Terça_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Segunda_CheckBox = New System.Windows.Forms.CheckBox()
        Me.TodosDias_CheckBox = New System.Windows.Forms.CheckBox()
        Me.AgendarCopia_CheckBox = New System.Windows.Forms.CheckBox()
        Me.AplicarButton = New System.Windows.Forms.Button()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Ok_Button = New System.Windows.Forms.Button()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox3.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = Nothing
        Me.GroupBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackgroundImage = Nothing
        Me.GroupBox3.Controls.Add(Me.HoraFim)
        Me.GroupBox3.Controls.Add(Me.HoraIni)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.SelecionaPasta)
        Me.GroupBox3.Controls.Add(Me.SalvarBackupEm)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Domingo_CheckBox)
        Me.GroupBox3.Controls.Add(Me.Sabado_CheckBox)
        Me.GroupBox3.Controls.Add(Me.Sexta_CheckBox)
        Me.GroupBox3.Controls.Add(Me.Quinta_CheckBox)
        Me.GroupBox3.Controls.Add(Me.Quarta_CheckBox)
        Me.GroupBox3.Controls.Add(Me.Terça_CheckBox)
        Me.GroupBox3.Controls.Add(Me.Segunda_CheckBox)
        Me.GroupBox3.Controls.Add(Me.TodosDias_CheckBox)
        Me.GroupBox3.Controls.Add(Me.AgendarCopia_CheckBox)
        Me.GroupBox3.Font = Nothing
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox3, resources.GetString("GroupBox3.ToolTip"))
        '
        'HoraFim
        '
        Me.HoraFim.AccessibleDescription = Nothing
        Me.HoraFim.AccessibleName = Nothing
        resources.ApplyResources(Me.HoraFim, "HoraFim")
        Me.HoraFim.BackgroundImage = Nothing
        Me.HoraFim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HoraFim.ForeColor = System.Drawing.Color.Navy
        Me.HoraFim.Name = "HoraFim"
        Me.ToolTip1.SetToolTip(Me.HoraFim, resources.GetString("HoraFim.ToolTip"))
        '
        'HoraIni
        '
        Me.HoraIni.AccessibleDescription = Nothing
        Me.HoraIni.AccessibleName = Nothing
        resources.ApplyResources(Me.HoraIni, "HoraIni")
        Me.HoraIni.BackgroundImage = Nothing
        Me.HoraIni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HoraIni.ForeColor = System.Drawing.Color.Navy
        Me.HoraIni.Name = "HoraIni"
        Me.ToolTip1.SetToolTip(Me.HoraIni, resources.GetString("HoraIni.ToolTip"))
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = Nothing
        Me.Label8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = Nothing
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Name = "Label8"
        Me.ToolTip1.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = Nothing
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Name = "Label7"
        Me.ToolTip1.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = Nothing
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'SelecionaPasta
        '
        Me.SelecionaPasta.AccessibleDescription = Nothing
        Me.SelecionaPasta.AccessibleName = Nothing
        resources.ApplyResources(Me.SelecionaPasta, "SelecionaPasta")
        Me.SelecionaPasta.BackColor = System.Drawing.SystemColors.Control
        Me.SelecionaPasta.BackgroundImage = Nothing
        Me.SelecionaPasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelecionaPasta.Font = Nothing
        Me.SelecionaPasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelecionaPasta.Image = Global.Comanda.My.Resources.Resources.SelecionaPasta
        Me.SelecionaPasta.Name = "SelecionaPasta"
        Me.SelecionaPasta.TabStop = False
        Me.ToolTip1.SetToolTip(Me.SelecionaPasta, resources.GetString("SelecionaPasta.ToolTip"))
        Me.SelecionaPasta.UseVisualStyleBackColor = False
        '
        'SalvarBackupEm
        '
        Me.SalvarBackupEm.AcceptsReturn = True
        Me.SalvarBackupEm.AccessibleDescription = Nothing
        Me.SalvarBackupEm.AccessibleName = Nothing
        resources.ApplyResources(Me.SalvarBackupEm, "SalvarBackupEm")
        Me.SalvarBackupEm.BackColor = System.Drawing.SystemColors.Window
        Me.SalvarBackupEm.BackgroundImage = Nothing
        Me.SalvarBackupEm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SalvarBackupEm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SalvarBackupEm.ForeColor = System.Drawing.Color.Navy
        Me.SalvarBackupEm.Name = "SalvarBackupEm"
        Me.ToolTip1.SetToolTip(Me.SalvarBackupEm, resources.GetString("SalvarBackupEm.ToolTip"))
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = Nothing
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Domingo_CheckBox
        '
        Me.Domingo_CheckBox.AccessibleDescription = Nothing
        Me.Domingo_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Domingo_CheckBox, "Domingo_CheckBox")
        Me.Domingo_CheckBox.BackgroundImage = Nothing
        Me.Domingo_CheckBox.Font = Nothing
        Me.Domingo_CheckBox.Name = "Domingo_CheckBox"
        Me.Domingo_CheckBox.Tag = "7"
        Me.ToolTip1.SetToolTip(Me.Domingo_CheckBox, resources.GetString("Domingo_CheckBox.ToolTip"))
        Me.Domingo_CheckBox.UseVisualStyleBackColor = True
        '
        'Sabado_CheckBox
        '
        Me.Sabado_CheckBox.AccessibleDescription = Nothing
        Me.Sabado_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Sabado_CheckBox, "Sabado_CheckBox")
        Me.Sabado_CheckBox.BackgroundImage = Nothing
        Me.Sabado_CheckBox.Font = Nothing
        Me.Sabado_CheckBox.Name = "Sabado_CheckBox"
        Me.Sabado_CheckBox.Tag = "6"
        Me.ToolTip1.SetToolTip(Me.Sabado_CheckBox, resources.GetString("Sabado_CheckBox.ToolTip"))
        Me.Sabado_CheckBox.UseVisualStyleBackColor = True
        '
        'Sexta_CheckBox
        '
        Me.Sexta_CheckBox.AccessibleDescription = Nothing
        Me.Sexta_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Sexta_CheckBox, "Sexta_CheckBox")
        Me.Sexta_CheckBox.BackgroundImage = Nothing
        Me.Sexta_CheckBox.Font = Nothing
        Me.Sexta_CheckBox.Name = "Sexta_CheckBox"
        Me.Sexta_CheckBox.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.Sexta_CheckBox, resources.GetString("Sexta_CheckBox.ToolTip"))
        Me.Sexta_CheckBox.UseVisualStyleBackColor = True
        '
        'Quinta_CheckBox
        '
        Me.Quinta_CheckBox.AccessibleDescription = Nothing
        Me.Quinta_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Quinta_CheckBox, "Quinta_CheckBox")
        Me.Quinta_CheckBox.BackgroundImage = Nothing
        Me.Quinta_CheckBox.Font = Nothing
        Me.Quinta_CheckBox.Name = "Quinta_CheckBox"
        Me.Quinta_CheckBox.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.Quinta_CheckBox, resources.GetString("Quinta_CheckBox.ToolTip"))
        Me.Quinta_CheckBox.UseVisualStyleBackColor = True
        '
        'Quarta_CheckBox
        '
        Me.Quarta_CheckBox.AccessibleDescription = Nothing
        Me.Quarta_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Quarta_CheckBox, "Quarta_CheckBox")
        Me.Quarta_CheckBox.BackgroundImage = Nothing
        Me.Quarta_CheckBox.Font = Nothing
        Me.Quarta_CheckBox.Name = "Quarta_CheckBox"
        Me.Quarta_CheckBox.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.Quarta_CheckBox, resources.GetString("Quarta_CheckBox.ToolTip"))
        Me.Quarta_CheckBox.UseVisualStyleBackColor = True
        '
        'Terça_CheckBox
        '
        Me.Terça_CheckBox.AccessibleDescription = Nothing
        Me.Terça_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Terça_CheckBox, "Terça_CheckBox")
        Me.Terça_CheckBox.BackgroundImage = Nothing
        Me.Terça_CheckBox.Font = Nothing
        Me.Terça_CheckBox.Name = "Terça_CheckBox"
        Me.Terça_CheckBox.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.Terça_CheckBox, resources.GetString("Terça_CheckBox.ToolTip"))
        Me.Terça_CheckBox.UseVisualStyleBackColor = True
        '
        'Segunda_CheckBox
        '
        Me.Segunda_CheckBox.AccessibleDescription = Nothing
        Me.Segunda_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Segunda_CheckBox, "Segunda_CheckBox")
        Me.Segunda_CheckBox.BackgroundImage = Nothing
        Me.Segunda_CheckBox.Font = Nothing
        Me.Segunda_CheckBox.Name = "Segunda_CheckBox"
        Me.Segunda_CheckBox.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.Segunda_CheckBox, resources.GetString("Segunda_CheckBox.ToolTip"))
        Me.Segunda_CheckBox.UseVisualStyleBackColor = True
        '
        'TodosDias_CheckBox
        '
        Me.TodosDias_CheckBox.AccessibleDescription = Nothing
        Me.TodosDias_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.TodosDias_CheckBox, "TodosDias_CheckBox")
        Me.TodosDias_CheckBox.BackgroundImage = Nothing
        Me.TodosDias_CheckBox.Font = Nothing
        Me.TodosDias_CheckBox.Name = "TodosDias_CheckBox"
        Me.TodosDias_CheckBox.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.TodosDias_CheckBox, resources.GetString("TodosDias_CheckBox.ToolTip"))
        Me.TodosDias_CheckBox.UseVisualStyleBackColor = True
        '
        'AgendarCopia_CheckBox
        '
        Me.AgendarCopia_CheckBox.AccessibleDescription = Nothing
        Me.AgendarCopia_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.AgendarCopia_CheckBox, "AgendarCopia_CheckBox")
        Me.AgendarCopia_CheckBox.BackgroundImage = Nothing
        Me.AgendarCopia_CheckBox.Font = Nothing
        Me.AgendarCopia_CheckBox.Name = "AgendarCopia_CheckBox"
        Me.AgendarCopia_CheckBox.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.AgendarCopia_CheckBox, resources.GetString("AgendarCopia_CheckBox.ToolTip"))
        Me.AgendarCopia_CheckBox.UseVisualStyleBackColor = True
        '
        'AplicarButton
        '
        Me.AplicarButton.AccessibleDescription = Nothing
        Me.AplicarButton.AccessibleName = Nothing
        resources.ApplyResources(Me.AplicarButton, "AplicarButton")
        Me.AplicarButton.BackgroundImage = Nothing
        Me.AplicarButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AplicarButton.Name = "AplicarButton"
        Me.ToolTip1.SetToolTip(Me.AplicarButton, resources.GetString("AplicarButton.ToolTip"))
        Me.AplicarButton.UseVisualStyleBackColor = True
        '
        'Cancelar_Button
        '
        Me.Cancelar_Button.AccessibleDescription = Nothing
        Me.Cancelar_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.BackgroundImage = Nothing
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Button, resources.GetString("Cancelar_Button.ToolTip"))
        Me.Cancelar_Button.UseVisualStyleBackColor = True
        '
        'Ok_Button
        '
        Me.Ok_Button.AccessibleDescription = Nothing
        Me.Ok_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Ok_Button, "Ok_Button")
        Me.Ok_Button.BackgroundImage = Nothing
        Me.Ok_Button.ForeColor = System.Drawing.Color.Green
        Me.Ok_Button.Name = "Ok_Button"
        Me.ToolTip1.SetToolTip(Me.Ok_Button, resources.GetString("Ok_Button.ToolTip"))
        Me.Ok_Button.UseVisualStyleBackColor = True
        '
        'frmAgendaBackup
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.AplicarButton)
        Me.Controls.Add(Me.Cancelar_Button)
        Me.Controls.Add(Me.Ok_Button)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.Name = "frmAgendaBackup"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents SelecionaPasta As System.Windows.Forms.Button
    Public WithEvents SalvarBackupEm As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Domingo_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Sabado_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Sexta_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Quinta_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Quarta_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Terça_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Segunda_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TodosDias_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AgendarCopia_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AplicarButton As System.Windows.Forms.Button
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Ok_Button As System.Windows.Forms.Button
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HoraIni As System.Windows.Forms.MaskedTextBox
    Friend WithEvents HoraFim As System.Windows.Forms.MaskedTextBox
End Class
