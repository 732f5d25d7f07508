<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfRelatCupom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfRelatCupom))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Quantidade_Label = New System.Windows.Forms.Label()
        Me.QuantidadePessoas_TextBox = New System.Windows.Forms.TextBox()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NomeConta_Label = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AccessibleDescription = Nothing
        Me.TableLayoutPanel1.AccessibleName = Nothing
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackgroundImage = Nothing
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Aceitar_Button, 0, 0)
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
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Quantidade_Label
        '
        Me.Quantidade_Label.AccessibleDescription = Nothing
        Me.Quantidade_Label.AccessibleName = Nothing
        resources.ApplyResources(Me.Quantidade_Label, "Quantidade_Label")
        Me.Quantidade_Label.BackColor = System.Drawing.Color.Transparent
        Me.Quantidade_Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Quantidade_Label.Name = "Quantidade_Label"
        Me.ToolTip1.SetToolTip(Me.Quantidade_Label, resources.GetString("Quantidade_Label.ToolTip"))
        '
        'QuantidadePessoas_TextBox
        '
        Me.QuantidadePessoas_TextBox.AccessibleDescription = Nothing
        Me.QuantidadePessoas_TextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.QuantidadePessoas_TextBox, "QuantidadePessoas_TextBox")
        Me.QuantidadePessoas_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.QuantidadePessoas_TextBox.BackgroundImage = Nothing
        Me.QuantidadePessoas_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QuantidadePessoas_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.QuantidadePessoas_TextBox.Name = "QuantidadePessoas_TextBox"
        Me.QuantidadePessoas_TextBox.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.QuantidadePessoas_TextBox, resources.GetString("QuantidadePessoas_TextBox.ToolTip"))
        '
        'VScrollBar1
        '
        Me.VScrollBar1.AccessibleDescription = Nothing
        Me.VScrollBar1.AccessibleName = Nothing
        resources.ApplyResources(Me.VScrollBar1, "VScrollBar1")
        Me.VScrollBar1.BackgroundImage = Nothing
        Me.VScrollBar1.Font = Nothing
        Me.VScrollBar1.Maximum = 2000
        Me.VScrollBar1.Minimum = 1
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.ToolTip1.SetToolTip(Me.VScrollBar1, resources.GetString("VScrollBar1.ToolTip"))
        Me.VScrollBar1.Value = 1000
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
        'NomeConta_Label
        '
        Me.NomeConta_Label.AccessibleDescription = Nothing
        Me.NomeConta_Label.AccessibleName = Nothing
        resources.ApplyResources(Me.NomeConta_Label, "NomeConta_Label")
        Me.NomeConta_Label.BackColor = System.Drawing.SystemColors.Window
        Me.NomeConta_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NomeConta_Label.ForeColor = System.Drawing.Color.Maroon
        Me.NomeConta_Label.Name = "NomeConta_Label"
        Me.ToolTip1.SetToolTip(Me.NomeConta_Label, resources.GetString("NomeConta_Label.ToolTip"))
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Quantidade_Label)
        Me.Panel1.Controls.Add(Me.NomeConta_Label)
        Me.Panel1.Controls.Add(Me.QuantidadePessoas_TextBox)
        Me.Panel1.Controls.Add(Me.VScrollBar1)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'frmConfRelatCupom
        '
        Me.AcceptButton = Me.Aceitar_Button
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.Cancelar_Button
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfRelatCupom"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Quantidade_Label As System.Windows.Forms.Label
    Friend WithEvents QuantidadePessoas_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NomeConta_Label As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
