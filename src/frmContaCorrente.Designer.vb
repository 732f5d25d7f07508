<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContaCorrente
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContaCorrente))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Valor_TextBox = New System.Windows.Forms.TextBox()
        Me.Nome_label = New System.Windows.Forms.Label()
        Me.Pesquisa_Button = New System.Windows.Forms.Button()
        Me.Codigo_TextBox = New System.Windows.Forms.TextBox()
        Me.Fechar_Button = New System.Windows.Forms.Button()
        Me.Excluir_Button = New System.Windows.Forms.Button()
        Me.Historico_TextBox = New System.Windows.Forms.TextBox()
        Me.Data_MaskedTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.DebitoCredito_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Incluir_Button = New System.Windows.Forms.Button()
        Me.Salvar_Button = New System.Windows.Forms.Button()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Label_Data = New System.Windows.Forms.Label()
        Me.Label_Historico = New System.Windows.Forms.Label()
        Me.Label_Valor = New System.Windows.Forms.Label()
        Me.Data_DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ModoAlteracao_Label = New System.Windows.Forms.Label()
        Me.Label_Cliente = New System.Windows.Forms.Label()
        Me.Label_Codigo = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Valor_TextBox
        '
        Me.Valor_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Valor_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Valor_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Valor_TextBox, "Valor_TextBox")
        Me.Valor_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Valor_TextBox.Name = "Valor_TextBox"
        Me.Valor_TextBox.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Valor_TextBox, resources.GetString("Valor_TextBox.ToolTip"))
        '
        'Nome_label
        '
        Me.Nome_label.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Nome_label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome_label, "Nome_label")
        Me.Nome_label.ForeColor = System.Drawing.Color.Maroon
        Me.Nome_label.Name = "Nome_label"
        Me.Nome_label.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Nome_label, resources.GetString("Nome_label.ToolTip"))
        '
        'Pesquisa_Button
        '
        Me.Pesquisa_Button.Image = My.Resources.Resources.Pesquisa
        resources.ApplyResources(Me.Pesquisa_Button, "Pesquisa_Button")
        Me.Pesquisa_Button.Name = "Pesquisa_Button"
        Me.Pesquisa_Button.TabStop = False
        Me.Pesquisa_Button.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Pesquisa_Button, resources.GetString("Pesquisa_Button.ToolTip"))
        Me.Pesquisa_Button.UseVisualStyleBackColor = True
        '
        'Codigo_TextBox
        '
        Me.Codigo_TextBox.AcceptsReturn = True
        Me.Codigo_TextBox.AcceptsTab = True
        Me.Codigo_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo_TextBox, "Codigo_TextBox")
        Me.Codigo_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Codigo_TextBox.Name = "Codigo_TextBox"
        Me.Codigo_TextBox.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Codigo_TextBox, resources.GetString("Codigo_TextBox.ToolTip"))
        '
        'Fechar_Button
        '
        resources.ApplyResources(Me.Fechar_Button, "Fechar_Button")
        Me.Fechar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Fechar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Fechar_Button.Name = "Fechar_Button"
        Me.ToolTip1.SetToolTip(Me.Fechar_Button, resources.GetString("Fechar_Button.ToolTip"))
        '
        'Excluir_Button
        '
        resources.ApplyResources(Me.Excluir_Button, "Excluir_Button")
        Me.Excluir_Button.ForeColor = System.Drawing.Color.Red
        Me.Excluir_Button.Name = "Excluir_Button"
        Me.ToolTip1.SetToolTip(Me.Excluir_Button, resources.GetString("Excluir_Button.ToolTip"))
        '
        'Historico_TextBox
        '
        Me.Historico_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Historico_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Historico_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Historico_TextBox, "Historico_TextBox")
        Me.Historico_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Historico_TextBox.Name = "Historico_TextBox"
        Me.Historico_TextBox.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Historico_TextBox, resources.GetString("Historico_TextBox.ToolTip"))
        '
        'Data_MaskedTextBox
        '
        Me.Data_MaskedTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Data_MaskedTextBox, "Data_MaskedTextBox")
        Me.Data_MaskedTextBox.ForeColor = System.Drawing.Color.Navy
        Me.Data_MaskedTextBox.Name = "Data_MaskedTextBox"
        Me.ToolTip1.SetToolTip(Me.Data_MaskedTextBox, resources.GetString("Data_MaskedTextBox.ToolTip"))
        Me.Data_MaskedTextBox.ValidatingType = GetType(Date)
        '
        'DebitoCredito_CheckBox
        '
        resources.ApplyResources(Me.DebitoCredito_CheckBox, "DebitoCredito_CheckBox")
        Me.DebitoCredito_CheckBox.Checked = True
        Me.DebitoCredito_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DebitoCredito_CheckBox.ForeColor = System.Drawing.Color.Blue
        Me.DebitoCredito_CheckBox.Name = "DebitoCredito_CheckBox"
        Me.ToolTip1.SetToolTip(Me.DebitoCredito_CheckBox, resources.GetString("DebitoCredito_CheckBox.ToolTip"))
        Me.DebitoCredito_CheckBox.UseVisualStyleBackColor = True
        '
        'Incluir_Button
        '
        resources.ApplyResources(Me.Incluir_Button, "Incluir_Button")
        Me.Incluir_Button.ForeColor = System.Drawing.Color.Navy
        Me.Incluir_Button.Name = "Incluir_Button"
        Me.ToolTip1.SetToolTip(Me.Incluir_Button, resources.GetString("Incluir_Button.ToolTip"))
        '
        'Salvar_Button
        '
        resources.ApplyResources(Me.Salvar_Button, "Salvar_Button")
        Me.Salvar_Button.ForeColor = System.Drawing.Color.Navy
        Me.Salvar_Button.Name = "Salvar_Button"
        Me.ToolTip1.SetToolTip(Me.Salvar_Button, resources.GetString("Salvar_Button.ToolTip"))
        '
        'Cancelar_Button
        '
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Button, resources.GetString("Cancelar_Button.ToolTip"))
        '
        'Label_Data
        '
        resources.ApplyResources(Me.Label_Data, "Label_Data")
        Me.Label_Data.Name = "Label_Data"
        Me.ToolTip1.SetToolTip(Me.Label_Data, resources.GetString("Label_Data.ToolTip"))
        '
        'Label_Historico
        '
        resources.ApplyResources(Me.Label_Historico, "Label_Historico")
        Me.Label_Historico.Name = "Label_Historico"
        Me.ToolTip1.SetToolTip(Me.Label_Historico, resources.GetString("Label_Historico.ToolTip"))
        '
        'Label_Valor
        '
        resources.ApplyResources(Me.Label_Valor, "Label_Valor")
        Me.Label_Valor.Name = "Label_Valor"
        Me.ToolTip1.SetToolTip(Me.Label_Valor, resources.GetString("Label_Valor.ToolTip"))
        '
        'Data_DateTimePicker
        '
        resources.ApplyResources(Me.Data_DateTimePicker, "Data_DateTimePicker")
        Me.Data_DateTimePicker.CalendarForeColor = System.Drawing.Color.Maroon
        Me.Data_DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Data_DateTimePicker.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Data_DateTimePicker.Name = "Data_DateTimePicker"
        Me.Data_DateTimePicker.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Data_DateTimePicker, resources.GetString("Data_DateTimePicker.ToolTip"))
        Me.Data_DateTimePicker.Value = New Date(2015, 1, 1, 0, 0, 0, 0)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Data_DateTimePicker)
        Me.GroupBox1.Controls.Add(Me.ModoAlteracao_Label)
        Me.GroupBox1.Controls.Add(Me.Fechar_Button)
        Me.GroupBox1.Controls.Add(Me.Cancelar_Button)
        Me.GroupBox1.Controls.Add(Me.Salvar_Button)
        Me.GroupBox1.Controls.Add(Me.Incluir_Button)
        Me.GroupBox1.Controls.Add(Me.Label_Data)
        Me.GroupBox1.Controls.Add(Me.DebitoCredito_CheckBox)
        Me.GroupBox1.Controls.Add(Me.Data_MaskedTextBox)
        Me.GroupBox1.Controls.Add(Me.Historico_TextBox)
        Me.GroupBox1.Controls.Add(Me.Label_Historico)
        Me.GroupBox1.Controls.Add(Me.Excluir_Button)
        Me.GroupBox1.Controls.Add(Me.Valor_TextBox)
        Me.GroupBox1.Controls.Add(Me.Label_Valor)
        Me.GroupBox1.Controls.Add(Me.Label_Cliente)
        Me.GroupBox1.Controls.Add(Me.Nome_label)
        Me.GroupBox1.Controls.Add(Me.Pesquisa_Button)
        Me.GroupBox1.Controls.Add(Me.Codigo_TextBox)
        Me.GroupBox1.Controls.Add(Me.Label_Codigo)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ModoAlteracao_Label
        '
        Me.ModoAlteracao_Label.BackColor = System.Drawing.Color.Yellow
        Me.ModoAlteracao_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ModoAlteracao_Label, "ModoAlteracao_Label")
        Me.ModoAlteracao_Label.ForeColor = System.Drawing.Color.Blue
        Me.ModoAlteracao_Label.Name = "ModoAlteracao_Label"
        '
        'Label_Cliente
        '
        resources.ApplyResources(Me.Label_Cliente, "Label_Cliente")
        Me.Label_Cliente.BackColor = System.Drawing.Color.Transparent
        Me.Label_Cliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Cliente.Name = "Label_Cliente"
        '
        'Label_Codigo
        '
        resources.ApplyResources(Me.Label_Codigo, "Label_Codigo")
        Me.Label_Codigo.Name = "Label_Codigo"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'frmContaCorrente
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmContaCorrente"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Public WithEvents Valor_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label_Valor As System.Windows.Forms.Label
    Friend WithEvents Label_Cliente As System.Windows.Forms.Label
    Friend WithEvents Nome_label As System.Windows.Forms.Label
    Friend WithEvents Pesquisa_Button As System.Windows.Forms.Button
    Public WithEvents Codigo_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label_Codigo As System.Windows.Forms.Label
    Friend WithEvents Incluir_Button As System.Windows.Forms.Button
    Friend WithEvents Fechar_Button As System.Windows.Forms.Button
    Friend WithEvents Excluir_Button As System.Windows.Forms.Button
    Friend WithEvents Data_MaskedTextBox As System.Windows.Forms.MaskedTextBox
    Public WithEvents Historico_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label_Historico As System.Windows.Forms.Label
    Friend WithEvents DebitoCredito_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Data As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Salvar_Button As System.Windows.Forms.Button
    Friend WithEvents ModoAlteracao_Label As System.Windows.Forms.Label
    Protected WithEvents Data_DateTimePicker As System.Windows.Forms.DateTimePicker
End Class
