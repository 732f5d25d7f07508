<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputBoxOwner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InputBoxOwner))
        Me.Mensagem_Label = New System.Windows.Forms.Label()
        Me.Valor_TextBox = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Mensagem_Label
        '
        resources.ApplyResources(Me.Mensagem_Label, "Mensagem_Label")
        Me.Mensagem_Label.Name = "Mensagem_Label"
        '
        'Valor_TextBox
        '
        resources.ApplyResources(Me.Valor_TextBox, "Valor_TextBox")
        Me.Valor_TextBox.Name = "Valor_TextBox"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancelar_Button
        '
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.Name = "Cancelar_Button"
        '
        'InputBoxOwner
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Cancelar_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Valor_TextBox)
        Me.Controls.Add(Me.Mensagem_Label)
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancelar_Button
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "InputBoxOwner"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Mensagem_Label As System.Windows.Forms.Label
    Friend WithEvents Valor_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
End Class
