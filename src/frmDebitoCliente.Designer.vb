<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebitoCliente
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDebitoCliente))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Codigo_000 = New System.Windows.Forms.TextBox()
        Me.Pesquisa_000 = New System.Windows.Forms.Button()
        Me.Nome_000 = New System.Windows.Forms.Label()
        Me.Valor_000 = New System.Windows.Forms.TextBox()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.TotalDebitar = New System.Windows.Forms.Label()
        Me.Pesquisa_001 = New System.Windows.Forms.Button()
        Me.Pesquisa_002 = New System.Windows.Forms.Button()
        Me.Pesquisa_003 = New System.Windows.Forms.Button()
        Me.Pesquisa_004 = New System.Windows.Forms.Button()
        Me.Pesquisa_005 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Valor_005 = New System.Windows.Forms.TextBox()
        Me.Nome_005 = New System.Windows.Forms.Label()
        Me.Codigo_005 = New System.Windows.Forms.TextBox()
        Me.Valor_004 = New System.Windows.Forms.TextBox()
        Me.Nome_004 = New System.Windows.Forms.Label()
        Me.Codigo_004 = New System.Windows.Forms.TextBox()
        Me.Valor_003 = New System.Windows.Forms.TextBox()
        Me.Nome_003 = New System.Windows.Forms.Label()
        Me.Codigo_003 = New System.Windows.Forms.TextBox()
        Me.Valor_002 = New System.Windows.Forms.TextBox()
        Me.Nome_002 = New System.Windows.Forms.Label()
        Me.Codigo_002 = New System.Windows.Forms.TextBox()
        Me.Valor_001 = New System.Windows.Forms.TextBox()
        Me.Nome_001 = New System.Windows.Forms.Label()
        Me.Codigo_001 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Unid_Label = New System.Windows.Forms.Label()
        Me.Label_Codigo = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Codigo_000
        '
        Me.Codigo_000.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo_000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo_000.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo_000, "Codigo_000")
        Me.Codigo_000.ForeColor = System.Drawing.Color.Navy
        Me.Codigo_000.Name = "Codigo_000"
        Me.Codigo_000.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Codigo_000, resources.GetString("Codigo_000.ToolTip"))
        '
        'Pesquisa_000
        '
        Me.Pesquisa_000.Image = My.Resources.Resources.Pesquisa
        resources.ApplyResources(Me.Pesquisa_000, "Pesquisa_000")
        Me.Pesquisa_000.Name = "Pesquisa_000"
        Me.Pesquisa_000.TabStop = False
        Me.Pesquisa_000.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Pesquisa_000, resources.GetString("Pesquisa_000.ToolTip"))
        Me.Pesquisa_000.UseVisualStyleBackColor = True
        '
        'Nome_000
        '
        Me.Nome_000.BackColor = System.Drawing.SystemColors.Window
        Me.Nome_000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome_000, "Nome_000")
        Me.Nome_000.ForeColor = System.Drawing.Color.Maroon
        Me.Nome_000.Name = "Nome_000"
        Me.Nome_000.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Nome_000, resources.GetString("Nome_000.ToolTip"))
        '
        'Valor_000
        '
        Me.Valor_000.BackColor = System.Drawing.SystemColors.Window
        Me.Valor_000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Valor_000.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Valor_000, "Valor_000")
        Me.Valor_000.ForeColor = System.Drawing.Color.Navy
        Me.Valor_000.Name = "Valor_000"
        Me.Valor_000.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Valor_000, resources.GetString("Valor_000.ToolTip"))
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
        Me.Aceitar_Button.ForeColor = System.Drawing.Color.Navy
        Me.Aceitar_Button.Name = "Aceitar_Button"
        Me.ToolTip1.SetToolTip(Me.Aceitar_Button, resources.GetString("Aceitar_Button.ToolTip"))
        '
        'TotalDebitar
        '
        Me.TotalDebitar.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TotalDebitar, "TotalDebitar")
        Me.TotalDebitar.ForeColor = System.Drawing.Color.Maroon
        Me.TotalDebitar.Name = "TotalDebitar"
        Me.ToolTip1.SetToolTip(Me.TotalDebitar, resources.GetString("TotalDebitar.ToolTip"))
        '
        'Pesquisa_001
        '
        Me.Pesquisa_001.Image = My.Resources.Resources.Pesquisa
        resources.ApplyResources(Me.Pesquisa_001, "Pesquisa_001")
        Me.Pesquisa_001.Name = "Pesquisa_001"
        Me.Pesquisa_001.TabStop = False
        Me.Pesquisa_001.Tag = "1"
        Me.Pesquisa_001.UseVisualStyleBackColor = True
        '
        'Pesquisa_002
        '
        Me.Pesquisa_002.Image = My.Resources.Resources.Pesquisa
        resources.ApplyResources(Me.Pesquisa_002, "Pesquisa_002")
        Me.Pesquisa_002.Name = "Pesquisa_002"
        Me.Pesquisa_002.TabStop = False
        Me.Pesquisa_002.Tag = "2"
        Me.Pesquisa_002.UseVisualStyleBackColor = True
        '
        'Pesquisa_003
        '
        Me.Pesquisa_003.Image = My.Resources.Resources.Pesquisa
        resources.ApplyResources(Me.Pesquisa_003, "Pesquisa_003")
        Me.Pesquisa_003.Name = "Pesquisa_003"
        Me.Pesquisa_003.TabStop = False
        Me.Pesquisa_003.Tag = "3"
        Me.Pesquisa_003.UseVisualStyleBackColor = True
        '
        'Pesquisa_004
        '
        Me.Pesquisa_004.Image = My.Resources.Resources.Pesquisa
        resources.ApplyResources(Me.Pesquisa_004, "Pesquisa_004")
        Me.Pesquisa_004.Name = "Pesquisa_004"
        Me.Pesquisa_004.TabStop = False
        Me.Pesquisa_004.Tag = "4"
        Me.Pesquisa_004.UseVisualStyleBackColor = True
        '
        'Pesquisa_005
        '
        Me.Pesquisa_005.Image = My.Resources.Resources.Pesquisa
        resources.ApplyResources(Me.Pesquisa_005, "Pesquisa_005")
        Me.Pesquisa_005.Name = "Pesquisa_005"
        Me.Pesquisa_005.TabStop = False
        Me.Pesquisa_005.Tag = "5"
        Me.Pesquisa_005.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Valor_005)
        Me.Panel1.Controls.Add(Me.Nome_005)
        Me.Panel1.Controls.Add(Me.Pesquisa_005)
        Me.Panel1.Controls.Add(Me.Codigo_005)
        Me.Panel1.Controls.Add(Me.Valor_004)
        Me.Panel1.Controls.Add(Me.Nome_004)
        Me.Panel1.Controls.Add(Me.Pesquisa_004)
        Me.Panel1.Controls.Add(Me.Codigo_004)
        Me.Panel1.Controls.Add(Me.Valor_003)
        Me.Panel1.Controls.Add(Me.Nome_003)
        Me.Panel1.Controls.Add(Me.Pesquisa_003)
        Me.Panel1.Controls.Add(Me.Codigo_003)
        Me.Panel1.Controls.Add(Me.Valor_002)
        Me.Panel1.Controls.Add(Me.Nome_002)
        Me.Panel1.Controls.Add(Me.Pesquisa_002)
        Me.Panel1.Controls.Add(Me.Codigo_002)
        Me.Panel1.Controls.Add(Me.Valor_001)
        Me.Panel1.Controls.Add(Me.Nome_001)
        Me.Panel1.Controls.Add(Me.Pesquisa_001)
        Me.Panel1.Controls.Add(Me.Codigo_001)
        Me.Panel1.Controls.Add(Me.TotalDebitar)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Valor_000)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Unid_Label)
        Me.Panel1.Controls.Add(Me.Nome_000)
        Me.Panel1.Controls.Add(Me.Pesquisa_000)
        Me.Panel1.Controls.Add(Me.Codigo_000)
        Me.Panel1.Controls.Add(Me.Label_Codigo)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Valor_005
        '
        Me.Valor_005.BackColor = System.Drawing.SystemColors.Window
        Me.Valor_005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Valor_005.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Valor_005, "Valor_005")
        Me.Valor_005.ForeColor = System.Drawing.Color.Navy
        Me.Valor_005.Name = "Valor_005"
        Me.Valor_005.Tag = "5"
        '
        'Nome_005
        '
        Me.Nome_005.BackColor = System.Drawing.SystemColors.Window
        Me.Nome_005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome_005, "Nome_005")
        Me.Nome_005.ForeColor = System.Drawing.Color.Maroon
        Me.Nome_005.Name = "Nome_005"
        Me.Nome_005.Tag = "5"
        '
        'Codigo_005
        '
        Me.Codigo_005.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo_005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo_005.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo_005, "Codigo_005")
        Me.Codigo_005.ForeColor = System.Drawing.Color.Navy
        Me.Codigo_005.Name = "Codigo_005"
        Me.Codigo_005.Tag = "5"
        '
        'Valor_004
        '
        Me.Valor_004.BackColor = System.Drawing.SystemColors.Window
        Me.Valor_004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Valor_004.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Valor_004, "Valor_004")
        Me.Valor_004.ForeColor = System.Drawing.Color.Navy
        Me.Valor_004.Name = "Valor_004"
        Me.Valor_004.Tag = "4"
        '
        'Nome_004
        '
        Me.Nome_004.BackColor = System.Drawing.SystemColors.Window
        Me.Nome_004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome_004, "Nome_004")
        Me.Nome_004.ForeColor = System.Drawing.Color.Maroon
        Me.Nome_004.Name = "Nome_004"
        Me.Nome_004.Tag = "4"
        '
        'Codigo_004
        '
        Me.Codigo_004.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo_004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo_004.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo_004, "Codigo_004")
        Me.Codigo_004.ForeColor = System.Drawing.Color.Navy
        Me.Codigo_004.Name = "Codigo_004"
        Me.Codigo_004.Tag = "4"
        '
        'Valor_003
        '
        Me.Valor_003.BackColor = System.Drawing.SystemColors.Window
        Me.Valor_003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Valor_003.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Valor_003, "Valor_003")
        Me.Valor_003.ForeColor = System.Drawing.Color.Navy
        Me.Valor_003.Name = "Valor_003"
        Me.Valor_003.Tag = "3"
        '
        'Nome_003
        '
        Me.Nome_003.BackColor = System.Drawing.SystemColors.Window
        Me.Nome_003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome_003, "Nome_003")
        Me.Nome_003.ForeColor = System.Drawing.Color.Maroon
        Me.Nome_003.Name = "Nome_003"
        Me.Nome_003.Tag = "3"
        '
        'Codigo_003
        '
        Me.Codigo_003.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo_003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo_003.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo_003, "Codigo_003")
        Me.Codigo_003.ForeColor = System.Drawing.Color.Navy
        Me.Codigo_003.Name = "Codigo_003"
        Me.Codigo_003.Tag = "3"
        '
        'Valor_002
        '
        Me.Valor_002.BackColor = System.Drawing.SystemColors.Window
        Me.Valor_002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Valor_002.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Valor_002, "Valor_002")
        Me.Valor_002.ForeColor = System.Drawing.Color.Navy
        Me.Valor_002.Name = "Valor_002"
        Me.Valor_002.Tag = "2"
        '
        'Nome_002
        '
        Me.Nome_002.BackColor = System.Drawing.SystemColors.Window
        Me.Nome_002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome_002, "Nome_002")
        Me.Nome_002.ForeColor = System.Drawing.Color.Maroon
        Me.Nome_002.Name = "Nome_002"
        Me.Nome_002.Tag = "2"
        '
        'Codigo_002
        '
        Me.Codigo_002.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo_002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo_002.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo_002, "Codigo_002")
        Me.Codigo_002.ForeColor = System.Drawing.Color.Navy
        Me.Codigo_002.Name = "Codigo_002"
        Me.Codigo_002.Tag = "2"
        '
        'Valor_001
        '
        Me.Valor_001.BackColor = System.Drawing.SystemColors.Window
        Me.Valor_001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Valor_001.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Valor_001, "Valor_001")
        Me.Valor_001.ForeColor = System.Drawing.Color.Navy
        Me.Valor_001.Name = "Valor_001"
        Me.Valor_001.Tag = "1"
        '
        'Nome_001
        '
        Me.Nome_001.BackColor = System.Drawing.SystemColors.Window
        Me.Nome_001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Nome_001, "Nome_001")
        Me.Nome_001.ForeColor = System.Drawing.Color.Maroon
        Me.Nome_001.Name = "Nome_001"
        Me.Nome_001.Tag = "1"
        '
        'Codigo_001
        '
        Me.Codigo_001.BackColor = System.Drawing.SystemColors.Window
        Me.Codigo_001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Codigo_001.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Codigo_001, "Codigo_001")
        Me.Codigo_001.ForeColor = System.Drawing.Color.Navy
        Me.Codigo_001.Name = "Codigo_001"
        Me.Codigo_001.Tag = "1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Unid_Label
        '
        resources.ApplyResources(Me.Unid_Label, "Unid_Label")
        Me.Unid_Label.BackColor = System.Drawing.Color.Transparent
        Me.Unid_Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Unid_Label.Name = "Unid_Label"
        '
        'Label_Codigo
        '
        resources.ApplyResources(Me.Label_Codigo, "Label_Codigo")
        Me.Label_Codigo.Name = "Label_Codigo"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Aceitar_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'frmDebitoCliente
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDebitoCliente"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Codigo_000 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Codigo As System.Windows.Forms.Label
    Friend WithEvents Pesquisa_000 As System.Windows.Forms.Button
    Friend WithEvents Unid_Label As System.Windows.Forms.Label
    Friend WithEvents Nome_000 As System.Windows.Forms.Label
    Public WithEvents Valor_000 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Friend WithEvents TotalDebitar As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Valor_001 As System.Windows.Forms.TextBox
    Friend WithEvents Nome_001 As System.Windows.Forms.Label
    Friend WithEvents Pesquisa_001 As System.Windows.Forms.Button
    Public WithEvents Codigo_001 As System.Windows.Forms.TextBox
    Public WithEvents Valor_005 As System.Windows.Forms.TextBox
    Friend WithEvents Nome_005 As System.Windows.Forms.Label
    Friend WithEvents Pesquisa_005 As System.Windows.Forms.Button
    Public WithEvents Codigo_005 As System.Windows.Forms.TextBox
    Public WithEvents Valor_004 As System.Windows.Forms.TextBox
    Friend WithEvents Nome_004 As System.Windows.Forms.Label
    Friend WithEvents Pesquisa_004 As System.Windows.Forms.Button
    Public WithEvents Codigo_004 As System.Windows.Forms.TextBox
    Public WithEvents Valor_003 As System.Windows.Forms.TextBox
    Friend WithEvents Nome_003 As System.Windows.Forms.Label
    Friend WithEvents Pesquisa_003 As System.Windows.Forms.Button
    Public WithEvents Codigo_003 As System.Windows.Forms.TextBox
    Public WithEvents Valor_002 As System.Windows.Forms.TextBox
    Friend WithEvents Nome_002 As System.Windows.Forms.Label
    Friend WithEvents Pesquisa_002 As System.Windows.Forms.Button
    Public WithEvents Codigo_002 As System.Windows.Forms.TextBox
End Class
