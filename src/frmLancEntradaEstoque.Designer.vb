<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLancEntradaEstoque
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLancEntradaEstoque))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SaldoAtual_Label = New System.Windows.Forms.Label()
        Me.Data_MaskedTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.Label_Saldo_Atual = New System.Windows.Forms.Label()
        Me.Data_DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.ModoAlteracao_Label = New System.Windows.Forms.Label()
        Me.Fechar_Button = New System.Windows.Forms.Button()
        Me.Incluir_Button = New System.Windows.Forms.Button()
        Me.Label_Data = New System.Windows.Forms.Label()
        Me.EntradaSaida_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Quantidade_TextBox = New System.Windows.Forms.TextBox()
        Me.Label_Quantidade = New System.Windows.Forms.Label()
        Me.Excluir_Button = New System.Windows.Forms.Button()
        Me.PrecoCusto_TextBox = New System.Windows.Forms.TextBox()
        Me.Label_Valor = New System.Windows.Forms.Label()
        Me.Label_Cliente = New System.Windows.Forms.Label()
        Me.Nome_label = New System.Windows.Forms.Label()
        Me.Pesquisa_Button = New System.Windows.Forms.Button()
        Me.Codigo_TextBox = New System.Windows.Forms.TextBox()
        Me.Label_Codigo = New System.Windows.Forms.Label()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Salvar_Button = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        'ListView1
        Me.ListView1.AccessibleDescription = Nothing
        Me.ListView1.AccessibleName = Nothing
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListView1.BackgroundImage = Nothing
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ToolTip1.SetToolTip(Me.ListView1, resources.GetString("ListView1.ToolTip"))
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        'ColumnHeader1
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        'ColumnHeader2
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        'ColumnHeader3
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        'ColumnHeader4
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        'ColumnHeader5
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        'GroupBox1
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.SaldoAtual_Label)
        Me.GroupBox1.Controls.Add(Me.Data_MaskedTextBox)
        Me.GroupBox1.Controls.Add(Me.Label_Saldo_Atual)
        Me.GroupBox1.Controls.Add(Me.Data_DateTimePicker)
        Me.GroupBox1.Controls.Add(Me.ModoAlteracao_Label)
        Me.GroupBox1.Controls.Add(Me.Fechar_Button)
        Me.GroupBox1.Controls.Add(Me.Incluir_Button)
        Me.GroupBox1.Controls.Add(Me.Label_Data)
        Me.GroupBox1.Controls.Add(Me.EntradaSaida_CheckBox)
        Me.GroupBox1.Controls.Add(Me.Quantidade_TextBox)
        Me.GroupBox1.Controls.Add(Me.Label_Quantidade)
        Me.GroupBox1.Controls.Add(Me.Excluir_Button)
        Me.GroupBox1.Controls.Add(Me.PrecoCusto_TextBox)
        Me.GroupBox1.Controls.Add(Me.Label_Valor)
        Me.GroupBox1.Controls.Add(Me.Label_Cliente)
        Me.GroupBox1.Controls.Add(Me.Nome_label)
        Me.GroupBox1.Controls.Add(Me.Pesquisa_Button)
        Me.GroupBox1.Controls.Add(Me.Codigo_TextBox)
        Me.GroupBox1.Controls.Add(Me.Label_Codigo)
        Me.GroupBox1.Controls.Add(Me.Cancelar_Button)
        Me.GroupBox1.Controls.Add(Me.Salvar_Button)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        'SaldoAtual_Label
        Me.SaldoAtual_Label.AccessibleDescription = Nothing
        Me.SaldoAtual_Label.AccessibleName = Nothing
        resources.ApplyResources(Me.SaldoAtual_Label, "SaldoAtual_Label")
        Me.SaldoAtual_Label.BackColor = System.Drawing.SystemColors.Window
        Me.SaldoAtual_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SaldoAtual_Label.ForeColor = System.Drawing.Color.Maroon
        Me.SaldoAtual_Label.Name = "SaldoAtual_Label"
        Me.SaldoAtual_Label.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.SaldoAtual_Label, resources.GetString("SaldoAtual_Label.ToolTip"))
        'Data_MaskedTextBox
        Me.Data_MaskedTextBox.AccessibleDescription = Nothing
        Me.Data_MaskedTextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Data_MaskedTextBox, "Data_MaskedTextBox")
        Me.Data_MaskedTextBox.BackgroundImage = Nothing
        Me.Data_MaskedTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Data_MaskedTextBox.ForeColor = System.Drawing.Color.Navy
        Me.Data_MaskedTextBox.Name = "Data_MaskedTextBox"
        Me.ToolTip1.SetToolTip(Me.Data_MaskedTextBox, resources.GetString("Data_MaskedTextBox.ToolTip"))
        Me.Data_MaskedTextBox.ValidatingType = GetType(Date)
        'Label_Saldo_Atual
        Me.Label_Saldo_Atual.AccessibleDescription = Nothing
        Me.Label_Saldo_Atual.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_Saldo_Atual, "Label_Saldo_Atual")
        Me.Label_Saldo_Atual.Name = "Label_Saldo_Atual"
        Me.ToolTip1.SetToolTip(Me.Label_Saldo_Atual, resources.GetString("Label_Saldo_Atual.ToolTip"))
        'Data_DateTimePicker
        Me.Data_DateTimePicker.AccessibleDescription = Nothing
        Me.Data_DateTimePicker.AccessibleName = Nothing
        resources.ApplyResources(Me.Data_DateTimePicker, "Data_DateTimePicker")
        Me.Data_DateTimePicker.BackgroundImage = Nothing
        Me.Data_DateTimePicker.CalendarForeColor = System.Drawing.Color.Maroon
        Me.Data_DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Data_DateTimePicker.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Data_DateTimePicker.Name = "Data_DateTimePicker"
        Me.Data_DateTimePicker.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Data_DateTimePicker, resources.GetString("Data_DateTimePicker.ToolTip"))
        Me.Data_DateTimePicker.Value = New Date(2015, 1, 8, 0, 0, 0, 0)
        'ModoAlteracao_Label
        Me.ModoAlteracao_Label.AccessibleDescription = Nothing
        Me.ModoAlteracao_Label.AccessibleName = Nothing
        resources.ApplyResources(Me.ModoAlteracao_Label, "ModoAlteracao_Label")
        Me.ModoAlteracao_Label.BackColor = System.Drawing.Color.Yellow
        Me.ModoAlteracao_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ModoAlteracao_Label.ForeColor = System.Drawing.Color.Blue
        Me.ModoAlteracao_Label.Name = "ModoAlteracao_Label"
        Me.ToolTip1.SetToolTip(Me.ModoAlteracao_Label, resources.GetString("ModoAlteracao_Label.ToolTip"))
        'Fechar_Button
        Me.Fechar_Button.AccessibleDescription = Nothing
        Me.Fechar_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Fechar_Button, "Fechar_Button")
        Me.Fechar_Button.BackgroundImage = Nothing
        Me.Fechar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Fechar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Fechar_Button.Name = "Fechar_Button"
        Me.ToolTip1.SetToolTip(Me.Fechar_Button, resources.GetString("Fechar_Button.ToolTip"))
        'Incluir_Button
        Me.Incluir_Button.AccessibleDescription = Nothing
        Me.Incluir_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Incluir_Button, "Incluir_Button")
        Me.Incluir_Button.BackgroundImage = Nothing
        Me.Incluir_Button.ForeColor = System.Drawing.Color.Navy
        Me.Incluir_Button.Name = "Incluir_Button"
        Me.ToolTip1.SetToolTip(Me.Incluir_Button, resources.GetString("Incluir_Button.ToolTip"))
        'Label_Data
        Me.Label_Data.AccessibleDescription = Nothing
        Me.Label_Data.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_Data, "Label_Data")
        Me.Label_Data.Name = "Label_Data"
        Me.ToolTip1.SetToolTip(Me.Label_Data, resources.GetString("Label_Data.ToolTip"))
        'EntradaSaida_CheckBox
        Me.EntradaSaida_CheckBox.AccessibleDescription = Nothing
        Me.EntradaSaida_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.EntradaSaida_CheckBox, "EntradaSaida_CheckBox")
        Me.EntradaSaida_CheckBox.BackgroundImage = Nothing
        Me.EntradaSaida_CheckBox.Checked = True
        Me.EntradaSaida_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EntradaSaida_CheckBox.ForeColor = System.Drawing.Color.Blue
        Me.EntradaSaida_CheckBox.Name = "EntradaSaida_CheckBox"
        Me.EntradaSaida_CheckBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.EntradaSaida_CheckBox, resources.GetString("EntradaSaida_CheckBox.ToolTip"))
        Me.EntradaSaida_CheckBox.UseVisualStyleBackColor = True
        'Quantidade_TextBox
        Me.Quantidade_TextBox.AccessibleDescription = Nothing
        Me.Quantidade_TextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Quantidade_TextBox, "Quantidade_TextBox")
        Me.Quantidade_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Quantidade_TextBox.BackgroundImage = Nothing
        Me.Quantidade_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Quantidade_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Quantidade_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Quantidade_TextBox.Name = "Quantidade_TextBox"
        Me.Quantidade_TextBox.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Quantidade_TextBox, resources.GetString("Quantidade_TextBox.ToolTip"))
        'Label_Quantidade
        Me.Label_Quantidade.AccessibleDescription = Nothing
        Me.Label_Quantidade.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_Quantidade, "Label_Quantidade")
        Me.Label_Quantidade.Name = "Label_Quantidade"
        Me.ToolTip1.SetToolTip(Me.Label_Quantidade, resources.GetString("Label_Quantidade.ToolTip"))
        'Excluir_Button
        Me.Excluir_Button.AccessibleDescription = Nothing
        Me.Excluir_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Excluir_Button, "Excluir_Button")
        Me.Excluir_Button.BackgroundImage = Nothing
        Me.Excluir_Button.ForeColor = System.Drawing.Color.Red
        Me.Excluir_Button.Name = "Excluir_Button"
        Me.ToolTip1.SetToolTip(Me.Excluir_Button, resources.GetString("Excluir_Button.ToolTip"))
        'PrecoCusto_TextBox
        Me.PrecoCusto_TextBox.AccessibleDescription = Nothing
        Me.PrecoCusto_TextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.PrecoCusto_TextBox, "PrecoCusto_TextBox")
        Me.PrecoCusto_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.PrecoCusto_TextBox.BackgroundImage = Nothing
        Me.PrecoCusto_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrecoCusto_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PrecoCusto_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.PrecoCusto_TextBox.Name = "PrecoCusto_TextBox"
        Me.PrecoCusto_TextBox.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.PrecoCusto_TextBox, resources.GetString("PrecoCusto_TextBox.ToolTip"))
        'Label_Valor
        Me.Label_Valor.AccessibleDescription = Nothing
        Me.Label_Valor.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_Valor, "Label_Valor")
        Me.Label_Valor.Name = "Label_Valor"
        Me.ToolTip1.SetToolTip(Me.Label_Valor, resources.GetString("Label_Valor.ToolTip"))
        'Label_Cliente
        Me.Label_Cliente.AccessibleDescription = Nothing
        Me.Label_Cliente.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_Cliente, "Label_Cliente")
        Me.Label_Cliente.BackColor = System.Drawing.Color.Transparent
        Me.Label_Cliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Cliente.Name = "Label_Cliente"
        Me.ToolTip1.SetToolTip(Me.Label_Cliente, resources.GetString("Label_Cliente.ToolTip"))
        'Nome_label
        Me.Nome_label.AccessibleDescription = Nothing
        Me.Nome_label.AccessibleName = Nothing
        resources.ApplyResources(Me.Nome_label, "Nome_label")
        Me.Nome_label.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Nome_label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Nome_label.ForeColor = System.Drawing.Color.Maroon
        Me.Nome_label.Name = "Nome_label"
        Me.Nome_label.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Nome_label, resources.GetString("Nome_label.ToolTip"))
        'Pesquisa_Button
        Me.Pesquisa_Button.AccessibleDescription = Nothing
        Me.Pesquisa_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Pesquisa_Button, "Pesquisa_Button")
        Me.Pesquisa_Button.BackgroundImage = Nothing
        Me.Pesquisa_Button.Font = Nothing
        Me.Pesquisa_Button.Name = "Pesquisa_Button"
        Me.Pesquisa_Button.TabStop = False
        Me.Pesquisa_Button.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Pesquisa_Button, resources.GetString("Pesquisa_Button.ToolTip"))
        Me.Pesquisa_Button.UseVisualStyleBackColor = True
        'Codigo_TextBox
        Me.Codigo_TextBox.AcceptsReturn = True
        Me.Codigo_TextBox.AcceptsTab = True
        Me.Codigo_TextBox.AccessibleDescription = Nothing
        Me.Codigo_TextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Codigo_TextBox, "Codigo_TextBox")
        Me.Codigo_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo_TextBox.BackgroundImage = Nothing
        Me.Codigo_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Codigo_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Codigo_TextBox.Name = "Codigo_TextBox"
        Me.Codigo_TextBox.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Codigo_TextBox, resources.GetString("Codigo_TextBox.ToolTip"))
        'Label_Codigo
        Me.Label_Codigo.AccessibleDescription = Nothing
        Me.Label_Codigo.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_Codigo, "Label_Codigo")
        Me.Label_Codigo.Name = "Label_Codigo"
        Me.ToolTip1.SetToolTip(Me.Label_Codigo, resources.GetString("Label_Codigo.ToolTip"))
        'Cancelar_Button
        Me.Cancelar_Button.AccessibleDescription = Nothing
        Me.Cancelar_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.BackgroundImage = Nothing
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Button, resources.GetString("Cancelar_Button.ToolTip"))
        'Salvar_Button
        Me.Salvar_Button.AccessibleDescription = Nothing
        Me.Salvar_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Salvar_Button, "Salvar_Button")
        Me.Salvar_Button.BackgroundImage = Nothing
        Me.Salvar_Button.ForeColor = System.Drawing.Color.Navy
        Me.Salvar_Button.Name = "Salvar_Button"
        Me.ToolTip1.SetToolTip(Me.Salvar_Button, resources.GetString("Salvar_Button.ToolTip"))
        'frmLancEntradaEstoque
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = Nothing
        Me.Icon = Nothing
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmLancEntradaEstoque"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ModoAlteracao_Label As System.Windows.Forms.Label
    Friend WithEvents Fechar_Button As System.Windows.Forms.Button
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Salvar_Button As System.Windows.Forms.Button
    Friend WithEvents Incluir_Button As System.Windows.Forms.Button
    Friend WithEvents Label_Data As System.Windows.Forms.Label
    Friend WithEvents EntradaSaida_CheckBox As System.Windows.Forms.CheckBox
    Public WithEvents Quantidade_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label_Quantidade As System.Windows.Forms.Label
    Friend WithEvents Excluir_Button As System.Windows.Forms.Button
    Public WithEvents PrecoCusto_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label_Valor As System.Windows.Forms.Label
    Friend WithEvents Label_Cliente As System.Windows.Forms.Label
    Friend WithEvents Nome_label As System.Windows.Forms.Label
    Friend WithEvents Pesquisa_Button As System.Windows.Forms.Button
    Public WithEvents Codigo_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label_Codigo As System.Windows.Forms.Label
    Protected WithEvents Data_DateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label_Saldo_Atual As System.Windows.Forms.Label
    Friend WithEvents Data_MaskedTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SaldoAtual_Label As System.Windows.Forms.Label
End Class
