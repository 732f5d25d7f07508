<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransfereConta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransfereConta))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CodigoConta1_TextBox = New System.Windows.Forms.TextBox()
        Me.PesquisaConta2_Button = New System.Windows.Forms.Button()
        Me.PesquisaConta1_Button = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NomeConta2_Label = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NomeConta1_Label = New System.Windows.Forms.Label()
        Me.CodigoConta2_TextBox = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.CodigoConta1_TextBox)
        Me.GroupBox1.Controls.Add(Me.PesquisaConta2_Button)
        Me.GroupBox1.Controls.Add(Me.PesquisaConta1_Button)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.NomeConta2_Label)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NomeConta1_Label)
        Me.GroupBox1.Controls.Add(Me.CodigoConta2_TextBox)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'CodigoConta1_TextBox
        '
        Me.CodigoConta1_TextBox.AccessibleDescription = Nothing
        Me.CodigoConta1_TextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.CodigoConta1_TextBox, "CodigoConta1_TextBox")
        Me.CodigoConta1_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CodigoConta1_TextBox.BackgroundImage = Nothing
        Me.CodigoConta1_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodigoConta1_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.CodigoConta1_TextBox.Name = "CodigoConta1_TextBox"
        Me.CodigoConta1_TextBox.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.CodigoConta1_TextBox, resources.GetString("CodigoConta1_TextBox.ToolTip"))
        '
        'PesquisaConta2_Button
        '
        Me.PesquisaConta2_Button.AccessibleDescription = Nothing
        Me.PesquisaConta2_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.PesquisaConta2_Button, "PesquisaConta2_Button")
        Me.PesquisaConta2_Button.BackgroundImage = Nothing
        Me.PesquisaConta2_Button.Font = Nothing
        Me.PesquisaConta2_Button.Image = My.Resources.Pesquisa
        Me.PesquisaConta2_Button.Name = "PesquisaConta2_Button"
        Me.PesquisaConta2_Button.TabStop = False
        Me.PesquisaConta2_Button.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.PesquisaConta2_Button, resources.GetString("PesquisaConta2_Button.ToolTip"))
        Me.PesquisaConta2_Button.UseVisualStyleBackColor = True
        '
        'PesquisaConta1_Button
        '
        Me.PesquisaConta1_Button.AccessibleDescription = Nothing
        Me.PesquisaConta1_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.PesquisaConta1_Button, "PesquisaConta1_Button")
        Me.PesquisaConta1_Button.BackgroundImage = Nothing
        Me.PesquisaConta1_Button.Font = Nothing
        Me.PesquisaConta1_Button.Image = My.Resources.Pesquisa
        Me.PesquisaConta1_Button.Name = "PesquisaConta1_Button"
        Me.PesquisaConta1_Button.TabStop = False
        Me.PesquisaConta1_Button.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.PesquisaConta1_Button, resources.GetString("PesquisaConta1_Button.ToolTip"))
        Me.PesquisaConta1_Button.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'NomeConta2_Label
        '
        Me.NomeConta2_Label.AccessibleDescription = Nothing
        Me.NomeConta2_Label.AccessibleName = Nothing
        resources.ApplyResources(Me.NomeConta2_Label, "NomeConta2_Label")
        Me.NomeConta2_Label.BackColor = System.Drawing.SystemColors.Window
        Me.NomeConta2_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NomeConta2_Label.ForeColor = System.Drawing.Color.Maroon
        Me.NomeConta2_Label.Name = "NomeConta2_Label"
        Me.ToolTip1.SetToolTip(Me.NomeConta2_Label, resources.GetString("NomeConta2_Label.ToolTip"))
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'NomeConta1_Label
        '
        Me.NomeConta1_Label.AccessibleDescription = Nothing
        Me.NomeConta1_Label.AccessibleName = Nothing
        resources.ApplyResources(Me.NomeConta1_Label, "NomeConta1_Label")
        Me.NomeConta1_Label.BackColor = System.Drawing.SystemColors.Window
        Me.NomeConta1_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NomeConta1_Label.ForeColor = System.Drawing.Color.Maroon
        Me.NomeConta1_Label.Name = "NomeConta1_Label"
        Me.ToolTip1.SetToolTip(Me.NomeConta1_Label, resources.GetString("NomeConta1_Label.ToolTip"))
        '
        'CodigoConta2_TextBox
        '
        Me.CodigoConta2_TextBox.AccessibleDescription = Nothing
        Me.CodigoConta2_TextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.CodigoConta2_TextBox, "CodigoConta2_TextBox")
        Me.CodigoConta2_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CodigoConta2_TextBox.BackgroundImage = Nothing
        Me.CodigoConta2_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodigoConta2_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.CodigoConta2_TextBox.Name = "CodigoConta2_TextBox"
        Me.CodigoConta2_TextBox.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.CodigoConta2_TextBox, resources.GetString("CodigoConta2_TextBox.ToolTip"))
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AccessibleDescription = Nothing
        Me.TableLayoutPanel1.AccessibleName = Nothing
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackgroundImage = Nothing
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Aceitar_Button, 1, 0)
        Me.TableLayoutPanel1.Font = Nothing
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.ToolTip1.SetToolTip(Me.TableLayoutPanel1, resources.GetString("TableLayoutPanel1.ToolTip"))
        '
        'Cancelar_Button
        '
        Me.Cancelar_Button.AccessibleDescription = Nothing
        Me.Cancelar_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.BackgroundImage = Nothing
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Button, resources.GetString("Cancelar_Button.ToolTip"))
        '
        'Aceitar_Button
        '
        Me.Aceitar_Button.AccessibleDescription = Nothing
        Me.Aceitar_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Aceitar_Button, "Aceitar_Button")
        Me.Aceitar_Button.BackgroundImage = Nothing
        Me.Aceitar_Button.ForeColor = System.Drawing.Color.Navy
        Me.Aceitar_Button.Name = "Aceitar_Button"
        Me.ToolTip1.SetToolTip(Me.Aceitar_Button, resources.GetString("Aceitar_Button.ToolTip"))
        '
        'frmTransfereConta
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransfereConta"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NomeConta1_Label As System.Windows.Forms.Label
    Friend WithEvents CodigoConta2_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NomeConta2_Label As System.Windows.Forms.Label
    Friend WithEvents PesquisaConta2_Button As System.Windows.Forms.Button
    Friend WithEvents PesquisaConta1_Button As System.Windows.Forms.Button
    Friend WithEvents CodigoConta1_TextBox As System.Windows.Forms.TextBox
End Class
