<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelecaoData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelecaoData))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Data_DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Titulo_Label = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Intervalo_Label = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Aceitar_Button.ForeColor = System.Drawing.Color.Green
        Me.Aceitar_Button.Name = "Aceitar_Button"
        Me.ToolTip1.SetToolTip(Me.Aceitar_Button, resources.GetString("Aceitar_Button.ToolTip"))
        '
        'Frame1
        '
        Me.Frame1.AccessibleDescription = Nothing
        Me.Frame1.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.BackgroundImage = Nothing
        Me.Frame1.Controls.Add(Me.Data_DateTimePicker)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Font = Nothing
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame1, resources.GetString("Frame1.ToolTip"))
        '
        'Data_DateTimePicker
        '
        Me.Data_DateTimePicker.AccessibleDescription = Nothing
        Me.Data_DateTimePicker.AccessibleName = Nothing
        resources.ApplyResources(Me.Data_DateTimePicker, "Data_DateTimePicker")
        Me.Data_DateTimePicker.BackgroundImage = Nothing
        Me.Data_DateTimePicker.CalendarForeColor = System.Drawing.Color.Maroon
        Me.Data_DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Data_DateTimePicker.MinDate = New Date(2013, 12, 31, 0, 0, 0, 0)
        Me.Data_DateTimePicker.Name = "Data_DateTimePicker"
        Me.ToolTip1.SetToolTip(Me.Data_DateTimePicker, resources.GetString("Data_DateTimePicker.ToolTip"))
        Me.Data_DateTimePicker.Value = New Date(2015, 2, 8, 0, 0, 0, 0)
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Titulo_Label
        '
        Me.Titulo_Label.AccessibleDescription = Nothing
        Me.Titulo_Label.AccessibleName = Nothing
        resources.ApplyResources(Me.Titulo_Label, "Titulo_Label")
        Me.Titulo_Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Titulo_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Titulo_Label.ForeColor = System.Drawing.Color.Red
        Me.Titulo_Label.Name = "Titulo_Label"
        Me.Titulo_Label.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Titulo_Label, resources.GetString("Titulo_Label.ToolTip"))
        '
        'Intervalo_Label
        '
        Me.Intervalo_Label.AccessibleDescription = Nothing
        Me.Intervalo_Label.AccessibleName = Nothing
        resources.ApplyResources(Me.Intervalo_Label, "Intervalo_Label")
        Me.Intervalo_Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Intervalo_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Intervalo_Label.ForeColor = System.Drawing.Color.Black
        Me.Intervalo_Label.Name = "Intervalo_Label"
        Me.Intervalo_Label.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Intervalo_Label, resources.GetString("Intervalo_Label.ToolTip"))
        '
        'frmSelecaoData
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Intervalo_Label)
        Me.Controls.Add(Me.Titulo_Label)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelecaoData"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Protected WithEvents Data_DateTimePicker As System.Windows.Forms.DateTimePicker
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Titulo_Label As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Intervalo_Label As System.Windows.Forms.Label

End Class
