<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelecaoPeriodoData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelecaoPeriodoData))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DataInicial_DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.DataFinal_DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Titulo_Label = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataInicial_DateTimePicker
        '
        Me.DataInicial_DateTimePicker.AccessibleDescription = Nothing
        Me.DataInicial_DateTimePicker.AccessibleName = Nothing
        resources.ApplyResources(Me.DataInicial_DateTimePicker, "DataInicial_DateTimePicker")
        Me.DataInicial_DateTimePicker.BackgroundImage = Nothing
        Me.DataInicial_DateTimePicker.CalendarForeColor = System.Drawing.Color.Maroon
        Me.DataInicial_DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DataInicial_DateTimePicker.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DataInicial_DateTimePicker.Name = "DataInicial_DateTimePicker"
        Me.ToolTip1.SetToolTip(Me.DataInicial_DateTimePicker, resources.GetString("DataInicial_DateTimePicker.ToolTip"))
        Me.DataInicial_DateTimePicker.Value = New Date(2015, 1, 8, 0, 0, 0, 0)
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
        'DataFinal_DateTimePicker
        '
        Me.DataFinal_DateTimePicker.AccessibleDescription = Nothing
        Me.DataFinal_DateTimePicker.AccessibleName = Nothing
        resources.ApplyResources(Me.DataFinal_DateTimePicker, "DataFinal_DateTimePicker")
        Me.DataFinal_DateTimePicker.BackgroundImage = Nothing
        Me.DataFinal_DateTimePicker.CalendarForeColor = System.Drawing.Color.Maroon
        Me.DataFinal_DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DataFinal_DateTimePicker.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DataFinal_DateTimePicker.Name = "DataFinal_DateTimePicker"
        Me.ToolTip1.SetToolTip(Me.DataFinal_DateTimePicker, resources.GetString("DataFinal_DateTimePicker.ToolTip"))
        Me.DataFinal_DateTimePicker.Value = New Date(2015, 1, 8, 0, 0, 0, 0)
        '
        'Frame1
        '
        Me.Frame1.AccessibleDescription = Nothing
        Me.Frame1.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.BackgroundImage = Nothing
        Me.Frame1.Controls.Add(Me.DataFinal_DateTimePicker)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.DataInicial_DateTimePicker)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Font = Nothing
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame1, resources.GetString("Frame1.ToolTip"))
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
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
        'frmSelecaoPeriodoData
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Titulo_Label)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Frame1)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelecaoPeriodoData"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Protected WithEvents DataInicial_DateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Protected WithEvents DataFinal_DateTimePicker As DateTimePicker
    Public WithEvents Label1 As Label
    Friend WithEvents Titulo_Label As Label
End Class
