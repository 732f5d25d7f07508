<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncerramentoConta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEncerramentoConta))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Encerrar_Button = New System.Windows.Forms.Button()
        Me.Outros_ComboBox = New System.Windows.Forms.ComboBox()
        Me.ImprimeValeTroco_Button = New System.Windows.Forms.Button()
        Me.SomaAdiantamento_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Transfere_Button = New System.Windows.Forms.Button()
        Me.Troco_Label = New System.Windows.Forms.Label()
        Me.TotalReceber_Label = New System.Windows.Forms.Label()
        Me.Adiantamento = New System.Windows.Forms.TextBox()
        Me.TaxaDesconto = New System.Windows.Forms.TextBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Valor_004 = New System.Windows.Forms.TextBox()
        Me.Item_004 = New System.Windows.Forms.Label()
        Me.Valor_000 = New System.Windows.Forms.TextBox()
        Me.Valor_003 = New System.Windows.Forms.TextBox()
        Me.Valor_001 = New System.Windows.Forms.TextBox()
        Me.Item_003 = New System.Windows.Forms.Label()
        Me.Outros = New System.Windows.Forms.TextBox()
        Me.Valor_002 = New System.Windows.Forms.TextBox()
        Me.Item_002 = New System.Windows.Forms.Label()
        Me.Label_TotalReceber = New System.Windows.Forms.Label()
        Me.Item_001 = New System.Windows.Forms.Label()
        Me.Adiantamento_Label = New System.Windows.Forms.Label()
        Me.Label_Troco = New System.Windows.Forms.Label()
        Me.Item_000 = New System.Windows.Forms.Label()
        Me.Label_TaxaDesconto = New System.Windows.Forms.Label()
        Me.Label_Porcento = New System.Windows.Forms.Label()
        Me.Descricao_Label = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1.SuspendLayout
        Me.TableLayoutPanel1.SuspendLayout
        Me.SuspendLayout
        '
        'Cancelar_Button
        '
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.Image = My.Resources.Resources.Cancelar
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Button, resources.GetString("Cancelar_Button.ToolTip"))
        '
        'Encerrar_Button
        '
        resources.ApplyResources(Me.Encerrar_Button, "Encerrar_Button")
        Me.Encerrar_Button.ForeColor = System.Drawing.Color.Navy
        Me.Encerrar_Button.Image = My.Resources.Resources.Aceitar
        Me.Encerrar_Button.Name = "Encerrar_Button"
        Me.Encerrar_Button.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Encerrar_Button, resources.GetString("Encerrar_Button.ToolTip"))
        '
        'Outros_ComboBox
        '
        Me.Outros_ComboBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Outros_ComboBox.DisplayMember = "Nome"
        Me.Outros_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Outros_ComboBox, "Outros_ComboBox")
        Me.Outros_ComboBox.FormattingEnabled = true
        Me.Outros_ComboBox.Name = "Outros_ComboBox"
        Me.Outros_ComboBox.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.Outros_ComboBox, resources.GetString("Outros_ComboBox.ToolTip"))
        Me.Outros_ComboBox.ValueMember = "Id"
        '
        'ImprimeValeTroco_Button
        '
        Me.ImprimeValeTroco_Button.Image = My.Resources.Resources.Print4
        resources.ApplyResources(Me.ImprimeValeTroco_Button, "ImprimeValeTroco_Button")
        Me.ImprimeValeTroco_Button.Name = "ImprimeValeTroco_Button"
        Me.ImprimeValeTroco_Button.TabStop = false
        Me.ImprimeValeTroco_Button.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.ImprimeValeTroco_Button, resources.GetString("ImprimeValeTroco_Button.ToolTip"))
        Me.ImprimeValeTroco_Button.UseVisualStyleBackColor = true
        '
        'SomaAdiantamento_CheckBox
        '
        resources.ApplyResources(Me.SomaAdiantamento_CheckBox, "SomaAdiantamento_CheckBox")
        Me.SomaAdiantamento_CheckBox.Image = My.Resources.Resources.Soma
        Me.SomaAdiantamento_CheckBox.Name = "SomaAdiantamento_CheckBox"
        Me.SomaAdiantamento_CheckBox.TabStop = false
        Me.ToolTip1.SetToolTip(Me.SomaAdiantamento_CheckBox, resources.GetString("SomaAdiantamento_CheckBox.ToolTip"))
        Me.SomaAdiantamento_CheckBox.UseVisualStyleBackColor = true
        '
        'Transfere_Button
        '
        Me.Transfere_Button.Image = My.Resources.Resources.Soma
        resources.ApplyResources(Me.Transfere_Button, "Transfere_Button")
        Me.Transfere_Button.Name = "Transfere_Button"
        Me.Transfere_Button.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Transfere_Button, resources.GetString("Transfere_Button.ToolTip"))
        Me.Transfere_Button.UseVisualStyleBackColor = true
        '
        'Troco_Label
        '
        Me.Troco_Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.Troco_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Troco_Label, "Troco_Label")
        Me.Troco_Label.ForeColor = System.Drawing.Color.Red
        Me.Troco_Label.Name = "Troco_Label"
        Me.Troco_Label.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Troco_Label, resources.GetString("Troco_Label.ToolTip"))
        '
        'TotalReceber_Label
        '
        Me.TotalReceber_Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.TotalReceber_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TotalReceber_Label, "TotalReceber_Label")
        Me.TotalReceber_Label.ForeColor = System.Drawing.Color.Red
        Me.TotalReceber_Label.Name = "TotalReceber_Label"
        Me.TotalReceber_Label.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.TotalReceber_Label, resources.GetString("TotalReceber_Label.ToolTip"))
        '
        'Adiantamento
        '
        Me.Adiantamento.BackColor = System.Drawing.SystemColors.Info
        Me.Adiantamento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Adiantamento, "Adiantamento")
        Me.Adiantamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Adiantamento.Name = "Adiantamento"
        Me.Adiantamento.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Adiantamento, resources.GetString("Adiantamento.ToolTip"))
        '
        'TaxaDesconto
        '
        Me.TaxaDesconto.BackColor = System.Drawing.SystemColors.Window
        Me.TaxaDesconto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TaxaDesconto.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TaxaDesconto, "TaxaDesconto")
        Me.TaxaDesconto.ForeColor = System.Drawing.Color.Maroon
        Me.TaxaDesconto.Name = "TaxaDesconto"
        Me.TaxaDesconto.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.TaxaDesconto, resources.GetString("TaxaDesconto.ToolTip"))
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Info
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.CheckBoxes = true
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.FullRowSelect = true
        Me.ListView1.GridLines = true
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.MultiSelect = false
        Me.ListView1.Name = "ListView1"
        Me.ListView1.TabStop = false
        Me.ListView1.UseCompatibleStateImageBehavior = false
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
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox1.Controls.Add(Me.Valor_004)
        Me.GroupBox1.Controls.Add(Me.Item_004)
        Me.GroupBox1.Controls.Add(Me.Outros_ComboBox)
        Me.GroupBox1.Controls.Add(Me.Valor_000)
        Me.GroupBox1.Controls.Add(Me.Valor_003)
        Me.GroupBox1.Controls.Add(Me.Valor_001)
        Me.GroupBox1.Controls.Add(Me.Item_003)
        Me.GroupBox1.Controls.Add(Me.Outros)
        Me.GroupBox1.Controls.Add(Me.Transfere_Button)
        Me.GroupBox1.Controls.Add(Me.Valor_002)
        Me.GroupBox1.Controls.Add(Me.SomaAdiantamento_CheckBox)
        Me.GroupBox1.Controls.Add(Me.Item_002)
        Me.GroupBox1.Controls.Add(Me.ListView1)
        Me.GroupBox1.Controls.Add(Me.Troco_Label)
        Me.GroupBox1.Controls.Add(Me.TotalReceber_Label)
        Me.GroupBox1.Controls.Add(Me.Label_TotalReceber)
        Me.GroupBox1.Controls.Add(Me.Item_001)
        Me.GroupBox1.Controls.Add(Me.Adiantamento)
        Me.GroupBox1.Controls.Add(Me.Adiantamento_Label)
        Me.GroupBox1.Controls.Add(Me.Label_Troco)
        Me.GroupBox1.Controls.Add(Me.Item_000)
        Me.GroupBox1.Controls.Add(Me.ImprimeValeTroco_Button)
        Me.GroupBox1.Controls.Add(Me.TaxaDesconto)
        Me.GroupBox1.Controls.Add(Me.Label_TaxaDesconto)
        Me.GroupBox1.Controls.Add(Me.Label_Porcento)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Tag = "15"
        '
        'Valor_004
        '
        Me.Valor_004.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Valor_004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Valor_004, "Valor_004")
        Me.Valor_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Valor_004.Name = "Valor_004"
        Me.Valor_004.Tag = "4"
        '
        'Item_004
        '
        Me.Item_004.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Item_004, "Item_004")
        Me.Item_004.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Item_004.Name = "Item_004"
        Me.Item_004.Tag = "4"
        '
        'Valor_000
        '
        Me.Valor_000.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Valor_000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Valor_000, "Valor_000")
        Me.Valor_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Valor_000.Name = "Valor_000"
        Me.Valor_000.Tag = "0"
        '
        'Valor_003
        '
        Me.Valor_003.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Valor_003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Valor_003, "Valor_003")
        Me.Valor_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Valor_003.Name = "Valor_003"
        Me.Valor_003.Tag = "3"
        '
        'Valor_001
        '
        Me.Valor_001.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Valor_001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Valor_001, "Valor_001")
        Me.Valor_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Valor_001.Name = "Valor_001"
        Me.Valor_001.Tag = "1"
        '
        'Item_003
        '
        Me.Item_003.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Item_003, "Item_003")
        Me.Item_003.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Item_003.Name = "Item_003"
        Me.Item_003.Tag = "3"
        '
        'Outros
        '
        Me.Outros.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Outros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Outros, "Outros")
        Me.Outros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Outros.Name = "Outros"
        Me.Outros.Tag = "5"
        '
        'Valor_002
        '
        Me.Valor_002.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Valor_002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Valor_002, "Valor_002")
        Me.Valor_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Valor_002.Name = "Valor_002"
        Me.Valor_002.Tag = "2"
        '
        'Item_002
        '
        Me.Item_002.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Item_002, "Item_002")
        Me.Item_002.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Item_002.Name = "Item_002"
        Me.Item_002.Tag = "2"
        '
        'Label_TotalReceber
        '
        Me.Label_TotalReceber.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_TotalReceber, "Label_TotalReceber")
        Me.Label_TotalReceber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Label_TotalReceber.Name = "Label_TotalReceber"
        Me.Label_TotalReceber.Tag = "0"
        '
        'Item_001
        '
        Me.Item_001.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Item_001, "Item_001")
        Me.Item_001.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Item_001.Name = "Item_001"
        Me.Item_001.Tag = "1"
        '
        'Adiantamento_Label
        '
        Me.Adiantamento_Label.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Adiantamento_Label, "Adiantamento_Label")
        Me.Adiantamento_Label.ForeColor = System.Drawing.Color.Maroon
        Me.Adiantamento_Label.Name = "Adiantamento_Label"
        Me.Adiantamento_Label.Tag = "0"
        '
        'Label_Troco
        '
        Me.Label_Troco.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Troco, "Label_Troco")
        Me.Label_Troco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Label_Troco.Name = "Label_Troco"
        Me.Label_Troco.Tag = "0"
        '
        'Item_000
        '
        Me.Item_000.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Item_000, "Item_000")
        Me.Item_000.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Item_000.Name = "Item_000"
        Me.Item_000.Tag = "0"
        '
        'Label_TaxaDesconto
        '
        resources.ApplyResources(Me.Label_TaxaDesconto, "Label_TaxaDesconto")
        Me.Label_TaxaDesconto.BackColor = System.Drawing.Color.Gainsboro
        Me.Label_TaxaDesconto.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_TaxaDesconto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TaxaDesconto.Name = "Label_TaxaDesconto"
        '
        'Label_Porcento
        '
        Me.Label_Porcento.BackColor = System.Drawing.Color.Gainsboro
        Me.Label_Porcento.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label_Porcento, "Label_Porcento")
        Me.Label_Porcento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Porcento.Name = "Label_Porcento"
        '
        'Descricao_Label
        '
        Me.Descricao_Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.Descricao_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Descricao_Label, "Descricao_Label")
        Me.Descricao_Label.ForeColor = System.Drawing.Color.Red
        Me.Descricao_Label.Name = "Descricao_Label"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Encerrar_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'frmEncerramentoConta
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Descricao_Label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmEncerramentoConta"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Descricao_Label As System.Windows.Forms.Label
    Friend WithEvents Valor_000 As System.Windows.Forms.TextBox
    Friend WithEvents Item_000 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Encerrar_Button As System.Windows.Forms.Button
    Friend WithEvents Valor_001 As System.Windows.Forms.TextBox
    Friend WithEvents Item_001 As System.Windows.Forms.Label
    Friend WithEvents Adiantamento As System.Windows.Forms.TextBox
    Friend WithEvents Adiantamento_Label As System.Windows.Forms.Label
    Friend WithEvents Label_Troco As System.Windows.Forms.Label
    Friend WithEvents Label_TotalReceber As System.Windows.Forms.Label
    Friend WithEvents Outros_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Outros As System.Windows.Forms.TextBox
    Friend WithEvents TotalReceber_Label As System.Windows.Forms.Label
    Friend WithEvents Troco_Label As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Valor_002 As System.Windows.Forms.TextBox
    Friend WithEvents Item_002 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImprimeValeTroco_Button As System.Windows.Forms.Button
    Friend WithEvents SomaAdiantamento_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Transfere_Button As System.Windows.Forms.Button
    Friend WithEvents Valor_003 As System.Windows.Forms.TextBox
    Friend WithEvents Item_003 As System.Windows.Forms.Label
    Public WithEvents TaxaDesconto As System.Windows.Forms.TextBox
    Public WithEvents Label_TaxaDesconto As System.Windows.Forms.Label
    Public WithEvents Label_Porcento As System.Windows.Forms.Label
    Friend WithEvents Valor_004 As System.Windows.Forms.TextBox
    Friend WithEvents Item_004 As System.Windows.Forms.Label
End Class
