<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaDiversos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaDiversos))
        Me.Pesquisa_Label = New System.Windows.Forms.Label()
        Me.Pesquisa_TextBox = New System.Windows.Forms.TextBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Pesquisa_Label
        '
        resources.ApplyResources(Me.Pesquisa_Label, "Pesquisa_Label")
        Me.Pesquisa_Label.Name = "Pesquisa_Label"
        '
        'Pesquisa_TextBox
        '
        resources.ApplyResources(Me.Pesquisa_TextBox, "Pesquisa_TextBox")
        Me.Pesquisa_TextBox.Name = "Pesquisa_TextBox"
        '
        'ListView1
        '
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancelar_Button
        '
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.Name = "Cancelar_Button"
        '
        'frmConsultaDiversos
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancelar_Button
        Me.Controls.Add(Me.Cancelar_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Pesquisa_TextBox)
        Me.Controls.Add(Me.Pesquisa_Label)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConsultaDiversos"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pesquisa_Label As System.Windows.Forms.Label
    Friend WithEvents Pesquisa_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
End Class
