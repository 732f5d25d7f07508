<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtivarRegistro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAtivarRegistro))
        Me.Instrucao_Label = New System.Windows.Forms.Label()
        Me.Codigo_Label = New System.Windows.Forms.Label()
        Me.Codigo_TextBox = New System.Windows.Forms.TextBox()
        Me.Usuario_Label = New System.Windows.Forms.Label()
        Me.Usuario_TextBox = New System.Windows.Forms.TextBox()
        Me.Chave_Label = New System.Windows.Forms.Label()
        Me.Chave_TextBox = New System.Windows.Forms.TextBox()
        Me.Solicitar_Button = New System.Windows.Forms.Button()
        Me.Ativar_Button = New System.Windows.Forms.Button()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Instrucao_Label
        '
        resources.ApplyResources(Me.Instrucao_Label, "Instrucao_Label")
        Me.Instrucao_Label.Name = "Instrucao_Label"
        '
        'Codigo_Label
        '
        resources.ApplyResources(Me.Codigo_Label, "Codigo_Label")
        Me.Codigo_Label.Name = "Codigo_Label"
        '
        'Codigo_TextBox
        '
        resources.ApplyResources(Me.Codigo_TextBox, "Codigo_TextBox")
        Me.Codigo_TextBox.ReadOnly = True
        Me.Codigo_TextBox.Name = "Codigo_TextBox"
        '
        'Usuario_Label
        '
        resources.ApplyResources(Me.Usuario_Label, "Usuario_Label")
        Me.Usuario_Label.Name = "Usuario_Label"
        '
        'Usuario_TextBox
        '
        resources.ApplyResources(Me.Usuario_TextBox, "Usuario_TextBox")
        Me.Usuario_TextBox.Name = "Usuario_TextBox"
        '
        'Chave_Label
        '
        resources.ApplyResources(Me.Chave_Label, "Chave_Label")
        Me.Chave_Label.Name = "Chave_Label"
        '
        'Chave_TextBox
        '
        resources.ApplyResources(Me.Chave_TextBox, "Chave_TextBox")
        Me.Chave_TextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Chave_TextBox.Name = "Chave_TextBox"
        '
        'Solicitar_Button
        '
        resources.ApplyResources(Me.Solicitar_Button, "Solicitar_Button")
        Me.Solicitar_Button.Name = "Solicitar_Button"
        '
        'Ativar_Button
        '
        resources.ApplyResources(Me.Ativar_Button, "Ativar_Button")
        Me.Ativar_Button.Name = "Ativar_Button"
        '
        'Cancelar_Button
        '
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.Name = "Cancelar_Button"
        '
        'frmAtivarRegistro
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Cancelar_Button)
        Me.Controls.Add(Me.Ativar_Button)
        Me.Controls.Add(Me.Solicitar_Button)
        Me.Controls.Add(Me.Chave_TextBox)
        Me.Controls.Add(Me.Chave_Label)
        Me.Controls.Add(Me.Usuario_TextBox)
        Me.Controls.Add(Me.Usuario_Label)
        Me.Controls.Add(Me.Codigo_TextBox)
        Me.Controls.Add(Me.Codigo_Label)
        Me.Controls.Add(Me.Instrucao_Label)
        Me.AcceptButton = Me.Ativar_Button
        Me.CancelButton = Me.Cancelar_Button
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmAtivarRegistro"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Instrucao_Label As System.Windows.Forms.Label
    Friend WithEvents Codigo_Label As System.Windows.Forms.Label
    Friend WithEvents Codigo_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Usuario_Label As System.Windows.Forms.Label
    Friend WithEvents Usuario_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Chave_Label As System.Windows.Forms.Label
    Friend WithEvents Chave_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Solicitar_Button As System.Windows.Forms.Button
    Friend WithEvents Ativar_Button As System.Windows.Forms.Button
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
End Class
