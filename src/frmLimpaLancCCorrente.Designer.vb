<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLimpaLancCCorrente
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLimpaLancCCorrente))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Cancelar_Button = New System.Windows.Forms.Button
        Me.Aceitar_Button = New System.Windows.Forms.Button
        Me.DataLimite_DateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.QuantLancamentos_TextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.AteUltimoSaldo_CheckBox = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Aviso_Label = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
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
        'DataLimite_DateTimePicker
        '
        Me.DataLimite_DateTimePicker.AccessibleDescription = Nothing
        Me.DataLimite_DateTimePicker.AccessibleName = Nothing
        resources.ApplyResources(Me.DataLimite_DateTimePicker, "DataLimite_DateTimePicker")
        Me.DataLimite_DateTimePicker.BackgroundImage = Nothing
        Me.DataLimite_DateTimePicker.CalendarForeColor = System.Drawing.Color.Maroon
        Me.DataLimite_DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DataLimite_DateTimePicker.MinDate = New Date(2013, 12, 31, 0, 0, 0, 0)
        Me.DataLimite_DateTimePicker.Name = "DataLimite_DateTimePicker"
        Me.ToolTip1.SetToolTip(Me.DataLimite_DateTimePicker, resources.GetString("DataLimite_DateTimePicker.ToolTip"))
        Me.DataLimite_DateTimePicker.Value = New Date(2015, 2, 8, 0, 0, 0, 0)
        '
        'QuantLancamentos_TextBox
        '
        Me.QuantLancamentos_TextBox.AccessibleDescription = Nothing
        Me.QuantLancamentos_TextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.QuantLancamentos_TextBox, "QuantLancamentos_TextBox")
        Me.QuantLancamentos_TextBox.BackgroundImage = Nothing
        Me.QuantLancamentos_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QuantLancamentos_TextBox.Name = "QuantLancamentos_TextBox"
        Me.ToolTip1.SetToolTip(Me.QuantLancamentos_TextBox, resources.GetString("QuantLancamentos_TextBox.ToolTip"))
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'AteUltimoSaldo_CheckBox
        '
        Me.AteUltimoSaldo_CheckBox.AccessibleDescription = Nothing
        Me.AteUltimoSaldo_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.AteUltimoSaldo_CheckBox, "AteUltimoSaldo_CheckBox")
        Me.AteUltimoSaldo_CheckBox.BackgroundImage = Nothing
        Me.AteUltimoSaldo_CheckBox.Checked = True
        Me.AteUltimoSaldo_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AteUltimoSaldo_CheckBox.Name = "AteUltimoSaldo_CheckBox"
        Me.ToolTip1.SetToolTip(Me.AteUltimoSaldo_CheckBox, resources.GetString("AteUltimoSaldo_CheckBox.ToolTip"))
        Me.AteUltimoSaldo_CheckBox.UseVisualStyleBackColor = True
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
        'Aviso_Label
        '
        Me.Aviso_Label.AccessibleDescription = Nothing
        Me.Aviso_Label.AccessibleName = Nothing
        resources.ApplyResources(Me.Aviso_Label, "Aviso_Label")
        Me.Aviso_Label.BackColor = System.Drawing.SystemColors.Window
        Me.Aviso_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Aviso_Label.ForeColor = System.Drawing.Color.Maroon
        Me.Aviso_Label.Name = "Aviso_Label"
        Me.ToolTip1.SetToolTip(Me.Aviso_Label, resources.GetString("Aviso_Label.ToolTip"))
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.QuantLancamentos_TextBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DataLimite_DateTimePicker)
        Me.GroupBox1.Controls.Add(Me.AteUltimoSaldo_CheckBox)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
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
        'frmLimpaLancCCorrente
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Aviso_Label)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLimpaLancCCorrente"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Friend WithEvents Aviso_Label As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents AteUltimoSaldo_CheckBox As System.Windows.Forms.CheckBox
    Protected WithEvents DataLimite_DateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents QuantLancamentos_TextBox As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
