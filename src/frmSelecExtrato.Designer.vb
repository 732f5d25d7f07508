<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelecExtrato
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelecExtrato))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label_Cliente = New System.Windows.Forms.Label()
        Me.Nome_label = New System.Windows.Forms.Label()
        Me.Pesquisa_Button = New System.Windows.Forms.Button()
        Me.Codigo_TextBox = New System.Windows.Forms.TextBox()
        Me.Label_Codigo = New System.Windows.Forms.Label()
        Me.DataFinal_DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataInicial_DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()

        'TableLayoutPanel1

        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Aceitar_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"

        'Cancelar_Button

        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Button, resources.GetString("Cancelar_Button.ToolTip"))

        'Aceitar_Button

        resources.ApplyResources(Me.Aceitar_Button, "Aceitar_Button")
        Me.Aceitar_Button.ForeColor = System.Drawing.Color.Green
        Me.Aceitar_Button.Name = "Aceitar_Button"
        Me.ToolTip1.SetToolTip(Me.Aceitar_Button, resources.GetString("Aceitar_Button.ToolTip"))

        'Frame1

        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label_Cliente)
        Me.Frame1.Controls.Add(Me.Nome_label)
        Me.Frame1.Controls.Add(Me.Pesquisa_Button)
        Me.Frame1.Controls.Add(Me.Codigo_TextBox)
        Me.Frame1.Controls.Add(Me.Label_Codigo)
        Me.Frame1.Controls.Add(Me.DataFinal_DateTimePicker)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.DataInicial_DateTimePicker)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False

        'Label_Cliente

        resources.ApplyResources(Me.Label_Cliente, "Label_Cliente")
        Me.Label_Cliente.BackColor = System.Drawing.Color.Transparent
        Me.Label_Cliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Cliente.Name = "Label_Cliente"

        'Nome_label

        Me.Nome_label.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Nome_label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome_label, "Nome_label")
        Me.Nome_label.ForeColor = System.Drawing.Color.Maroon
        Me.Nome_label.Name = "Nome_label"
        Me.Nome_label.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Nome_label, resources.GetString("Nome_label.ToolTip"))

        'Pesquisa_Button

        Me.Pesquisa_Button.Image = My.Resources.Pesquisa
        resources.ApplyResources(Me.Pesquisa_Button, "Pesquisa_Button")
        Me.Pesquisa_Button.Name = "Pesquisa_Button"
        Me.Pesquisa_Button.TabStop = False
        Me.Pesquisa_Button.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Pesquisa_Button, resources.GetString("Pesquisa_Button.ToolTip"))
        Me.Pesquisa_Button.UseVisualStyleBackColor = True

        'Codigo_TextBox

        Me.Codigo_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo_TextBox, "Codigo_TextBox")
        Me.Codigo_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Codigo_TextBox.Name = "Codigo_TextBox"
        Me.Codigo_TextBox.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Codigo_TextBox, resources.GetString("Codigo_TextBox.ToolTip"))

        'Label_Codigo

        resources.ApplyResources(Me.Label_Codigo, "Label_Codigo")
        Me.Label_Codigo.Name = "Label_Codigo"

        'DataFinal_DateTimePicker

        resources.ApplyResources(Me.DataFinal_DateTimePicker, "DataFinal_DateTimePicker")
        Me.DataFinal_DateTimePicker.CalendarForeColor = System.Drawing.Color.Maroon
        Me.DataFinal_DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DataFinal_DateTimePicker.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DataFinal_DateTimePicker.Name = "DataFinal_DateTimePicker"
        Me.ToolTip1.SetToolTip(Me.DataFinal_DateTimePicker, resources.GetString("DataFinal_DateTimePicker.ToolTip"))
        Me.DataFinal_DateTimePicker.Value = New Date(2015, 1, 8, 0, 0, 0, 0)

        'Label1

        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"

        'DataInicial_DateTimePicker

        resources.ApplyResources(Me.DataInicial_DateTimePicker, "DataInicial_DateTimePicker")
        Me.DataInicial_DateTimePicker.CalendarForeColor = System.Drawing.Color.Maroon
        Me.DataInicial_DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DataInicial_DateTimePicker.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DataInicial_DateTimePicker.Name = "DataInicial_DateTimePicker"
        Me.ToolTip1.SetToolTip(Me.DataInicial_DateTimePicker, resources.GetString("DataInicial_DateTimePicker.ToolTip"))
        Me.DataInicial_DateTimePicker.Value = New Date(2015, 1, 8, 0, 0, 0, 0)

        'Label3

        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"

        'frmSelecExtrato

        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelecExtrato"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Protected WithEvents DataFinal_DateTimePicker As System.Windows.Forms.DateTimePicker
    Public WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents DataInicial_DateTimePicker As System.Windows.Forms.DateTimePicker
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_Cliente As System.Windows.Forms.Label
    Friend WithEvents Nome_label As System.Windows.Forms.Label
    Friend WithEvents Pesquisa_Button As System.Windows.Forms.Button
    Public WithEvents Codigo_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label_Codigo As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
