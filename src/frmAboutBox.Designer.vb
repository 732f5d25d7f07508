<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAboutBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAboutBox))
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.ProductName_Label = New System.Windows.Forms.Label()
        Me.Version_Label = New System.Windows.Forms.Label()
        Me.Copyright_Label = New System.Windows.Forms.Label()
        Me.CompanyName_Label = New System.Windows.Forms.Label()
        Me.Description_TextBox = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LogoPictureBox
        '
        resources.ApplyResources(Me.LogoPictureBox, "LogoPictureBox")
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoPictureBox.TabStop = False
        Me.LogoPictureBox.Name = "LogoPictureBox"
        '
        'ProductName_Label
        '
        resources.ApplyResources(Me.ProductName_Label, "ProductName_Label")
        Me.ProductName_Label.Name = "ProductName_Label"
        '
        'Version_Label
        '
        resources.ApplyResources(Me.Version_Label, "Version_Label")
        Me.Version_Label.Name = "Version_Label"
        '
        'Copyright_Label
        '
        resources.ApplyResources(Me.Copyright_Label, "Copyright_Label")
        Me.Copyright_Label.Name = "Copyright_Label"
        '
        'CompanyName_Label
        '
        resources.ApplyResources(Me.CompanyName_Label, "CompanyName_Label")
        Me.CompanyName_Label.Name = "CompanyName_Label"
        '
        'Description_TextBox
        '
        resources.ApplyResources(Me.Description_TextBox, "Description_TextBox")
        Me.Description_TextBox.Multiline = True
        Me.Description_TextBox.ReadOnly = True
        Me.Description_TextBox.TabStop = False
        Me.Description_TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Description_TextBox.Name = "Description_TextBox"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OK_Button.Name = "OK_Button"
        '
        'frmAboutBox
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Description_TextBox)
        Me.Controls.Add(Me.CompanyName_Label)
        Me.Controls.Add(Me.Copyright_Label)
        Me.Controls.Add(Me.Version_Label)
        Me.Controls.Add(Me.ProductName_Label)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.OK_Button
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmAboutBox"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ProductName_Label As System.Windows.Forms.Label
    Friend WithEvents Version_Label As System.Windows.Forms.Label
    Friend WithEvents Copyright_Label As System.Windows.Forms.Label
    Friend WithEvents CompanyName_Label As System.Windows.Forms.Label
    Friend WithEvents Description_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
End Class
