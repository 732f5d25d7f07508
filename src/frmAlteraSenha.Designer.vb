<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlteraSenha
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlteraSenha))
        Me.CancelarButton = New System.Windows.Forms.Button()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SenhaOutraVez = New System.Windows.Forms.TextBox()
        Me.NovaSenha = New System.Windows.Forms.TextBox()
        Me.SenhaAtual = New System.Windows.Forms.TextBox()
        Me.Labels3 = New System.Windows.Forms.Label()
        Me.Labels2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CancelarButton
        '
        Me.CancelarButton.AccessibleDescription = Nothing
        Me.CancelarButton.AccessibleName = Nothing
        resources.ApplyResources(Me.CancelarButton, "CancelarButton")
        Me.CancelarButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelarButton.BackgroundImage = Nothing
        Me.CancelarButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelarButton.ForeColor = System.Drawing.Color.Maroon
        Me.CancelarButton.Name = "CancelarButton"
        Me.ToolTip1.SetToolTip(Me.CancelarButton, resources.GetString("CancelarButton.ToolTip"))
        Me.CancelarButton.UseVisualStyleBackColor = False
        '
        'OKButton
        '
        Me.OKButton.AccessibleDescription = Nothing
        Me.OKButton.AccessibleName = Nothing
        resources.ApplyResources(Me.OKButton, "OKButton")
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.BackgroundImage = Nothing
        Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton.ForeColor = System.Drawing.Color.Green
        Me.OKButton.Name = "OKButton"
        Me.ToolTip1.SetToolTip(Me.OKButton, resources.GetString("OKButton.ToolTip"))
        Me.OKButton.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.SenhaOutraVez)
        Me.Panel1.Controls.Add(Me.NovaSenha)
        Me.Panel1.Controls.Add(Me.SenhaAtual)
        Me.Panel1.Controls.Add(Me.Labels3)
        Me.Panel1.Controls.Add(Me.Labels2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'SenhaOutraVez
        '
        Me.SenhaOutraVez.AccessibleDescription = Nothing
        Me.SenhaOutraVez.AccessibleName = Nothing
        resources.ApplyResources(Me.SenhaOutraVez, "SenhaOutraVez")
        Me.SenhaOutraVez.BackColor = System.Drawing.SystemColors.Window
        Me.SenhaOutraVez.BackgroundImage = Nothing
        Me.SenhaOutraVez.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SenhaOutraVez.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SenhaOutraVez.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SenhaOutraVez.Name = "SenhaOutraVez"
        Me.SenhaOutraVez.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.SenhaOutraVez, resources.GetString("SenhaOutraVez.ToolTip"))
        '
        'NovaSenha
        '
        Me.NovaSenha.AccessibleDescription = Nothing
        Me.NovaSenha.AccessibleName = Nothing
        resources.ApplyResources(Me.NovaSenha, "NovaSenha")
        Me.NovaSenha.BackColor = System.Drawing.SystemColors.Window
        Me.NovaSenha.BackgroundImage = Nothing
        Me.NovaSenha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NovaSenha.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NovaSenha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.NovaSenha.Name = "NovaSenha"
        Me.NovaSenha.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.NovaSenha, resources.GetString("NovaSenha.ToolTip"))
        '
        'SenhaAtual
        '
        Me.SenhaAtual.AccessibleDescription = Nothing
        Me.SenhaAtual.AccessibleName = Nothing
        resources.ApplyResources(Me.SenhaAtual, "SenhaAtual")
        Me.SenhaAtual.BackColor = System.Drawing.SystemColors.Window
        Me.SenhaAtual.BackgroundImage = Nothing
        Me.SenhaAtual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SenhaAtual.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SenhaAtual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SenhaAtual.Name = "SenhaAtual"
        Me.SenhaAtual.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.SenhaAtual, resources.GetString("SenhaAtual.ToolTip"))
        '
        'Labels3
        '
        Me.Labels3.AccessibleDescription = Nothing
        Me.Labels3.AccessibleName = Nothing
        resources.ApplyResources(Me.Labels3, "Labels3")
        Me.Labels3.BackColor = System.Drawing.Color.Transparent
        Me.Labels3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Labels3.Font = Nothing
        Me.Labels3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Labels3.Name = "Labels3"
        Me.ToolTip1.SetToolTip(Me.Labels3, resources.GetString("Labels3.ToolTip"))
        '
        'Labels2
        '
        Me.Labels2.AccessibleDescription = Nothing
        Me.Labels2.AccessibleName = Nothing
        resources.ApplyResources(Me.Labels2, "Labels2")
        Me.Labels2.BackColor = System.Drawing.Color.Transparent
        Me.Labels2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Labels2.Font = Nothing
        Me.Labels2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Labels2.Name = "Labels2"
        Me.ToolTip1.SetToolTip(Me.Labels2, resources.GetString("Labels2.ToolTip"))
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = Nothing
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'frmAlteraSenha
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CancelarButton)
        Me.Controls.Add(Me.OKButton)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlteraSenha"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CancelarButton As System.Windows.Forms.Button
    Public WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents SenhaOutraVez As System.Windows.Forms.TextBox
    Public WithEvents NovaSenha As System.Windows.Forms.TextBox
    Public WithEvents SenhaAtual As System.Windows.Forms.TextBox
    Public WithEvents Labels3 As System.Windows.Forms.Label
    Public WithEvents Labels2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
