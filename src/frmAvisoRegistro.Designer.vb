<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAvisoRegistro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAvisoRegistro))
        Me.ContinuarButton = New System.Windows.Forms.Button()
        Me.RegistrarButton = New System.Windows.Forms.Button()
        Me.SairButton = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.AplicativoLabel = New System.Windows.Forms.Label()
        Me.AgradecimentoLabel = New System.Windows.Forms.Label()
        Me.AvisoPrazoLabel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContinuarButton
        '
        resources.ApplyResources(Me.ContinuarButton, "ContinuarButton")
        Me.ContinuarButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ContinuarButton.Name = "ContinuarButton"
        Me.ToolTip1.SetToolTip(Me.ContinuarButton, resources.GetString("ContinuarButton.ToolTip"))
        Me.ContinuarButton.UseVisualStyleBackColor = True
        '
        'RegistrarButton
        '
        resources.ApplyResources(Me.RegistrarButton, "RegistrarButton")
        Me.RegistrarButton.ForeColor = System.Drawing.Color.Navy
        Me.RegistrarButton.Name = "RegistrarButton"
        Me.ToolTip1.SetToolTip(Me.RegistrarButton, resources.GetString("RegistrarButton.ToolTip"))
        Me.RegistrarButton.UseVisualStyleBackColor = True
        '
        'SairButton
        '
        resources.ApplyResources(Me.SairButton, "SairButton")
        Me.SairButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SairButton.Name = "SairButton"
        Me.ToolTip1.SetToolTip(Me.SairButton, resources.GetString("SairButton.ToolTip"))
        Me.SairButton.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'AplicativoLabel
        '
        resources.ApplyResources(Me.AplicativoLabel, "AplicativoLabel")
        Me.AplicativoLabel.Name = "AplicativoLabel"
        '
        'AgradecimentoLabel
        '
        resources.ApplyResources(Me.AgradecimentoLabel, "AgradecimentoLabel")
        Me.AgradecimentoLabel.Name = "AgradecimentoLabel"
        '
        'AvisoPrazoLabel
        '
        Me.AvisoPrazoLabel.BackColor = System.Drawing.Color.Red
        Me.AvisoPrazoLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.AvisoPrazoLabel, "AvisoPrazoLabel")
        Me.AvisoPrazoLabel.ForeColor = System.Drawing.Color.White
        Me.AvisoPrazoLabel.Name = "AvisoPrazoLabel"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'frmAvisoRegistro
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.AvisoPrazoLabel)
        Me.Controls.Add(Me.AgradecimentoLabel)
        Me.Controls.Add(Me.AplicativoLabel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.SairButton)
        Me.Controls.Add(Me.RegistrarButton)
        Me.Controls.Add(Me.ContinuarButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAvisoRegistro"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContinuarButton As System.Windows.Forms.Button
    Friend WithEvents RegistrarButton As System.Windows.Forms.Button
    Friend WithEvents SairButton As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents AplicativoLabel As System.Windows.Forms.Label
    Friend WithEvents AgradecimentoLabel As System.Windows.Forms.Label
    Friend WithEvents AvisoPrazoLabel As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
