<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelDadosDelivery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelDadosDelivery))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Obs_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Obs_TextBox = New System.Windows.Forms.TextBox()
        Me.Entregador_TextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TaxaEntrega_TextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NomeConta_Label = New System.Windows.Forms.Label()
        Me.NumeroVias_TextBox = New System.Windows.Forms.TextBox()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Aceitar_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Cancelar_Button
        '
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Button, resources.GetString("Cancelar_Button.ToolTip"))
        '
        'Aceitar_Button
        '
        resources.ApplyResources(Me.Aceitar_Button, "Aceitar_Button")
        Me.Aceitar_Button.ForeColor = System.Drawing.Color.Green
        Me.Aceitar_Button.Name = "Aceitar_Button"
        Me.ToolTip1.SetToolTip(Me.Aceitar_Button, resources.GetString("Aceitar_Button.ToolTip"))
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Obs_CheckBox)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Obs_TextBox)
        Me.Panel1.Controls.Add(Me.Entregador_TextBox)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TaxaEntrega_TextBox)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.NomeConta_Label)
        Me.Panel1.Controls.Add(Me.NumeroVias_TextBox)
        Me.Panel1.Controls.Add(Me.VScrollBar1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Obs_CheckBox
        '
        resources.ApplyResources(Me.Obs_CheckBox, "Obs_CheckBox")
        Me.Obs_CheckBox.Checked = True
        Me.Obs_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obs_CheckBox.Name = "Obs_CheckBox"
        Me.ToolTip1.SetToolTip(Me.Obs_CheckBox, resources.GetString("Obs_CheckBox.ToolTip"))
        Me.Obs_CheckBox.UseVisualStyleBackColor = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Name = "Label4"
        '
        'Obs_TextBox
        '
        Me.Obs_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Obs_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Obs_TextBox, "Obs_TextBox")
        Me.Obs_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.Obs_TextBox.Name = "Obs_TextBox"
        Me.Obs_TextBox.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.Obs_TextBox, resources.GetString("Obs_TextBox.ToolTip"))
        '
        'Entregador_TextBox
        '
        Me.Entregador_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Entregador_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Entregador_TextBox, "Entregador_TextBox")
        Me.Entregador_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.Entregador_TextBox.Name = "Entregador_TextBox"
        Me.Entregador_TextBox.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.Entregador_TextBox, resources.GetString("Entregador_TextBox.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Name = "Label6"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Name = "Label3"
        '
        'TaxaEntrega_TextBox
        '
        Me.TaxaEntrega_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.TaxaEntrega_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TaxaEntrega_TextBox, "TaxaEntrega_TextBox")
        Me.TaxaEntrega_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.TaxaEntrega_TextBox.Name = "TaxaEntrega_TextBox"
        Me.TaxaEntrega_TextBox.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.TaxaEntrega_TextBox, resources.GetString("TaxaEntrega_TextBox.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Name = "Label2"
        '
        'NomeConta_Label
        '
        Me.NomeConta_Label.BackColor = System.Drawing.SystemColors.Window
        Me.NomeConta_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.NomeConta_Label, "NomeConta_Label")
        Me.NomeConta_Label.ForeColor = System.Drawing.Color.Maroon
        Me.NomeConta_Label.Name = "NomeConta_Label"
        '
        'NumeroVias_TextBox
        '
        Me.NumeroVias_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.NumeroVias_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.NumeroVias_TextBox, "NumeroVias_TextBox")
        Me.NumeroVias_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.NumeroVias_TextBox.Name = "NumeroVias_TextBox"
        Me.NumeroVias_TextBox.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.NumeroVias_TextBox, resources.GetString("NumeroVias_TextBox.ToolTip"))
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 9
        resources.ApplyResources(Me.VScrollBar1, "VScrollBar1")
        Me.VScrollBar1.Maximum = 2000
        Me.VScrollBar1.Minimum = 1
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Value = 1000
        '
        'frmSelDadosDelivery
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelDadosDelivery"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Cancelar_Button As Button
    Friend WithEvents Aceitar_Button As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents NomeConta_Label As Label
    Friend WithEvents NumeroVias_TextBox As TextBox
    Friend WithEvents VScrollBar1 As VScrollBar
    Friend WithEvents Label3 As Label
    Friend WithEvents TaxaEntrega_TextBox As TextBox
    Public WithEvents Label6 As Label
    Friend WithEvents Entregador_TextBox As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label4 As Label
    Friend WithEvents Obs_TextBox As TextBox
    Friend WithEvents Obs_CheckBox As CheckBox
End Class
