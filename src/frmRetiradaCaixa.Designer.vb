<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRetiradaCaixa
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRetiradaCaixa))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Saldo_005 = New System.Windows.Forms.Label()
        Me.Acumulado_005 = New System.Windows.Forms.Label()
        Me.Retirada_005 = New System.Windows.Forms.TextBox()
        Me.Item_005 = New System.Windows.Forms.Label()
        Me.Saldo_004 = New System.Windows.Forms.Label()
        Me.Acumulado_004 = New System.Windows.Forms.Label()
        Me.Retirada_004 = New System.Windows.Forms.TextBox()
        Me.Item_004 = New System.Windows.Forms.Label()
        Me.Saldo_003 = New System.Windows.Forms.Label()
        Me.Acumulado_003 = New System.Windows.Forms.Label()
        Me.Retirada_003 = New System.Windows.Forms.TextBox()
        Me.Item_003 = New System.Windows.Forms.Label()
        Me.Saldo_002 = New System.Windows.Forms.Label()
        Me.Acumulado_002 = New System.Windows.Forms.Label()
        Me.Retirada_002 = New System.Windows.Forms.TextBox()
        Me.Item_002 = New System.Windows.Forms.Label()
        Me.Saldo_001 = New System.Windows.Forms.Label()
        Me.Acumulado_001 = New System.Windows.Forms.Label()
        Me.Retirada_001 = New System.Windows.Forms.TextBox()
        Me.Item_001 = New System.Windows.Forms.Label()
        Me.Saldo_000 = New System.Windows.Forms.Label()
        Me.Acumulado_000 = New System.Windows.Forms.Label()
        Me.Retirada_000 = New System.Windows.Forms.TextBox()
        Me.Item_000 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label_Retirada = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Titulo_Label = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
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
        Me.Aceitar_Button.ForeColor = System.Drawing.Color.Navy
        Me.Aceitar_Button.Name = "Aceitar_Button"
        Me.ToolTip1.SetToolTip(Me.Aceitar_Button, resources.GetString("Aceitar_Button.ToolTip"))
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Saldo_005)
        Me.Panel1.Controls.Add(Me.Acumulado_005)
        Me.Panel1.Controls.Add(Me.Retirada_005)
        Me.Panel1.Controls.Add(Me.Item_005)
        Me.Panel1.Controls.Add(Me.Saldo_004)
        Me.Panel1.Controls.Add(Me.Acumulado_004)
        Me.Panel1.Controls.Add(Me.Retirada_004)
        Me.Panel1.Controls.Add(Me.Item_004)
        Me.Panel1.Controls.Add(Me.Saldo_003)
        Me.Panel1.Controls.Add(Me.Acumulado_003)
        Me.Panel1.Controls.Add(Me.Retirada_003)
        Me.Panel1.Controls.Add(Me.Item_003)
        Me.Panel1.Controls.Add(Me.Saldo_002)
        Me.Panel1.Controls.Add(Me.Acumulado_002)
        Me.Panel1.Controls.Add(Me.Retirada_002)
        Me.Panel1.Controls.Add(Me.Item_002)
        Me.Panel1.Controls.Add(Me.Saldo_001)
        Me.Panel1.Controls.Add(Me.Acumulado_001)
        Me.Panel1.Controls.Add(Me.Retirada_001)
        Me.Panel1.Controls.Add(Me.Item_001)
        Me.Panel1.Controls.Add(Me.Saldo_000)
        Me.Panel1.Controls.Add(Me.Acumulado_000)
        Me.Panel1.Controls.Add(Me.Retirada_000)
        Me.Panel1.Controls.Add(Me.Item_000)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'Saldo_005
        '
        Me.Saldo_005.AccessibleDescription = Nothing
        Me.Saldo_005.AccessibleName = Nothing
        resources.ApplyResources(Me.Saldo_005, "Saldo_005")
        Me.Saldo_005.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Saldo_005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Saldo_005.ForeColor = System.Drawing.Color.Black
        Me.Saldo_005.Name = "Saldo_005"
        Me.Saldo_005.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.Saldo_005, resources.GetString("Saldo_005.ToolTip"))
        '
        'Acumulado_005
        '
        Me.Acumulado_005.AccessibleDescription = Nothing
        Me.Acumulado_005.AccessibleName = Nothing
        resources.ApplyResources(Me.Acumulado_005, "Acumulado_005")
        Me.Acumulado_005.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Acumulado_005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Acumulado_005.ForeColor = System.Drawing.Color.Black
        Me.Acumulado_005.Name = "Acumulado_005"
        Me.Acumulado_005.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.Acumulado_005, resources.GetString("Acumulado_005.ToolTip"))
        '
        'Retirada_005
        '
        Me.Retirada_005.AccessibleDescription = Nothing
        Me.Retirada_005.AccessibleName = Nothing
        resources.ApplyResources(Me.Retirada_005, "Retirada_005")
        Me.Retirada_005.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Retirada_005.BackgroundImage = Nothing
        Me.Retirada_005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Retirada_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Retirada_005.Name = "Retirada_005"
        Me.Retirada_005.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.Retirada_005, resources.GetString("Retirada_005.ToolTip"))
        '
        'Item_005
        '
        Me.Item_005.AccessibleDescription = Nothing
        Me.Item_005.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_005, "Item_005")
        Me.Item_005.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Item_005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Item_005.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Item_005.Name = "Item_005"
        Me.Item_005.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.Item_005, resources.GetString("Item_005.ToolTip"))
        '
        'Saldo_004
        '
        Me.Saldo_004.AccessibleDescription = Nothing
        Me.Saldo_004.AccessibleName = Nothing
        resources.ApplyResources(Me.Saldo_004, "Saldo_004")
        Me.Saldo_004.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Saldo_004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Saldo_004.ForeColor = System.Drawing.Color.Black
        Me.Saldo_004.Name = "Saldo_004"
        Me.Saldo_004.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.Saldo_004, resources.GetString("Saldo_004.ToolTip"))
        '
        'Acumulado_004
        '
        Me.Acumulado_004.AccessibleDescription = Nothing
        Me.Acumulado_004.AccessibleName = Nothing
        resources.ApplyResources(Me.Acumulado_004, "Acumulado_004")
        Me.Acumulado_004.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Acumulado_004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Acumulado_004.ForeColor = System.Drawing.Color.Black
        Me.Acumulado_004.Name = "Acumulado_004"
        Me.Acumulado_004.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.Acumulado_004, resources.GetString("Acumulado_004.ToolTip"))
        '
        'Retirada_004
        '
        Me.Retirada_004.AccessibleDescription = Nothing
        Me.Retirada_004.AccessibleName = Nothing
        resources.ApplyResources(Me.Retirada_004, "Retirada_004")
        Me.Retirada_004.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Retirada_004.BackgroundImage = Nothing
        Me.Retirada_004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Retirada_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Retirada_004.Name = "Retirada_004"
        Me.Retirada_004.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.Retirada_004, resources.GetString("Retirada_004.ToolTip"))
        '
        'Item_004
        '
        Me.Item_004.AccessibleDescription = Nothing
        Me.Item_004.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_004, "Item_004")
        Me.Item_004.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Item_004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Item_004.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Item_004.Name = "Item_004"
        Me.Item_004.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.Item_004, resources.GetString("Item_004.ToolTip"))
        '
        'Saldo_003
        '
        Me.Saldo_003.AccessibleDescription = Nothing
        Me.Saldo_003.AccessibleName = Nothing
        resources.ApplyResources(Me.Saldo_003, "Saldo_003")
        Me.Saldo_003.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Saldo_003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Saldo_003.ForeColor = System.Drawing.Color.Black
        Me.Saldo_003.Name = "Saldo_003"
        Me.Saldo_003.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.Saldo_003, resources.GetString("Saldo_003.ToolTip"))
        '
        'Acumulado_003
        '
        Me.Acumulado_003.AccessibleDescription = Nothing
        Me.Acumulado_003.AccessibleName = Nothing
        resources.ApplyResources(Me.Acumulado_003, "Acumulado_003")
        Me.Acumulado_003.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Acumulado_003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Acumulado_003.ForeColor = System.Drawing.Color.Black
        Me.Acumulado_003.Name = "Acumulado_003"
        Me.Acumulado_003.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.Acumulado_003, resources.GetString("Acumulado_003.ToolTip"))
        '
        'Retirada_003
        '
        Me.Retirada_003.AccessibleDescription = Nothing
        Me.Retirada_003.AccessibleName = Nothing
        resources.ApplyResources(Me.Retirada_003, "Retirada_003")
        Me.Retirada_003.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Retirada_003.BackgroundImage = Nothing
        Me.Retirada_003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Retirada_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Retirada_003.Name = "Retirada_003"
        Me.Retirada_003.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.Retirada_003, resources.GetString("Retirada_003.ToolTip"))
        '
        'Item_003
        '
        Me.Item_003.AccessibleDescription = Nothing
        Me.Item_003.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_003, "Item_003")
        Me.Item_003.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Item_003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Item_003.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Item_003.Name = "Item_003"
        Me.Item_003.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.Item_003, resources.GetString("Item_003.ToolTip"))
        '
        'Saldo_002
        '
        Me.Saldo_002.AccessibleDescription = Nothing
        Me.Saldo_002.AccessibleName = Nothing
        resources.ApplyResources(Me.Saldo_002, "Saldo_002")
        Me.Saldo_002.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Saldo_002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Saldo_002.ForeColor = System.Drawing.Color.Black
        Me.Saldo_002.Name = "Saldo_002"
        Me.Saldo_002.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.Saldo_002, resources.GetString("Saldo_002.ToolTip"))
        '
        'Acumulado_002
        '
        Me.Acumulado_002.AccessibleDescription = Nothing
        Me.Acumulado_002.AccessibleName = Nothing
        resources.ApplyResources(Me.Acumulado_002, "Acumulado_002")
        Me.Acumulado_002.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Acumulado_002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Acumulado_002.ForeColor = System.Drawing.Color.Black
        Me.Acumulado_002.Name = "Acumulado_002"
        Me.Acumulado_002.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.Acumulado_002, resources.GetString("Acumulado_002.ToolTip"))
        '
        'Retirada_002
        '
        Me.Retirada_002.AccessibleDescription = Nothing
        Me.Retirada_002.AccessibleName = Nothing
        resources.ApplyResources(Me.Retirada_002, "Retirada_002")
        Me.Retirada_002.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Retirada_002.BackgroundImage = Nothing
        Me.Retirada_002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Retirada_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Retirada_002.Name = "Retirada_002"
        Me.Retirada_002.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.Retirada_002, resources.GetString("Retirada_002.ToolTip"))
        '
        'Item_002
        '
        Me.Item_002.AccessibleDescription = Nothing
        Me.Item_002.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_002, "Item_002")
        Me.Item_002.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Item_002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Item_002.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Item_002.Name = "Item_002"
        Me.Item_002.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.Item_002, resources.GetString("Item_002.ToolTip"))
        '
        'Saldo_001
        '
        Me.Saldo_001.AccessibleDescription = Nothing
        Me.Saldo_001.AccessibleName = Nothing
        resources.ApplyResources(Me.Saldo_001, "Saldo_001")
        Me.Saldo_001.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Saldo_001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Saldo_001.ForeColor = System.Drawing.Color.Black
        Me.Saldo_001.Name = "Saldo_001"
        Me.Saldo_001.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.Saldo_001, resources.GetString("Saldo_001.ToolTip"))
        '
        'Acumulado_001
        '
        Me.Acumulado_001.AccessibleDescription = Nothing
        Me.Acumulado_001.AccessibleName = Nothing
        resources.ApplyResources(Me.Acumulado_001, "Acumulado_001")
        Me.Acumulado_001.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Acumulado_001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Acumulado_001.ForeColor = System.Drawing.Color.Black
        Me.Acumulado_001.Name = "Acumulado_001"
        Me.Acumulado_001.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.Acumulado_001, resources.GetString("Acumulado_001.ToolTip"))
        '
        'Retirada_001
        '
        Me.Retirada_001.AccessibleDescription = Nothing
        Me.Retirada_001.AccessibleName = Nothing
        resources.ApplyResources(Me.Retirada_001, "Retirada_001")
        Me.Retirada_001.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Retirada_001.BackgroundImage = Nothing
        Me.Retirada_001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Retirada_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Retirada_001.Name = "Retirada_001"
        Me.Retirada_001.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.Retirada_001, resources.GetString("Retirada_001.ToolTip"))
        '
        'Item_001
        '
        Me.Item_001.AccessibleDescription = Nothing
        Me.Item_001.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_001, "Item_001")
        Me.Item_001.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Item_001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Item_001.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Item_001.Name = "Item_001"
        Me.Item_001.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.Item_001, resources.GetString("Item_001.ToolTip"))
        '
        'Saldo_000
        '
        Me.Saldo_000.AccessibleDescription = Nothing
        Me.Saldo_000.AccessibleName = Nothing
        resources.ApplyResources(Me.Saldo_000, "Saldo_000")
        Me.Saldo_000.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Saldo_000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Saldo_000.ForeColor = System.Drawing.Color.Black
        Me.Saldo_000.Name = "Saldo_000"
        Me.Saldo_000.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Saldo_000, resources.GetString("Saldo_000.ToolTip"))
        '
        'Acumulado_000
        '
        Me.Acumulado_000.AccessibleDescription = Nothing
        Me.Acumulado_000.AccessibleName = Nothing
        resources.ApplyResources(Me.Acumulado_000, "Acumulado_000")
        Me.Acumulado_000.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Acumulado_000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Acumulado_000.ForeColor = System.Drawing.Color.Black
        Me.Acumulado_000.Name = "Acumulado_000"
        Me.Acumulado_000.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Acumulado_000, resources.GetString("Acumulado_000.ToolTip"))
        '
        'Retirada_000
        '
        Me.Retirada_000.AccessibleDescription = Nothing
        Me.Retirada_000.AccessibleName = Nothing
        resources.ApplyResources(Me.Retirada_000, "Retirada_000")
        Me.Retirada_000.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Retirada_000.BackgroundImage = Nothing
        Me.Retirada_000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Retirada_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Retirada_000.Name = "Retirada_000"
        Me.Retirada_000.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Retirada_000, resources.GetString("Retirada_000.ToolTip"))
        '
        'Item_000
        '
        Me.Item_000.AccessibleDescription = Nothing
        Me.Item_000.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_000, "Item_000")
        Me.Item_000.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Item_000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Item_000.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Item_000.Name = "Item_000"
        Me.Item_000.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.Item_000, resources.GetString("Item_000.ToolTip"))
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AccessibleDescription = Nothing
        Me.TableLayoutPanel2.AccessibleName = Nothing
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.LightGray
        Me.TableLayoutPanel2.BackgroundImage = Nothing
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Retirada, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 1, 0)
        Me.TableLayoutPanel2.Font = Nothing
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.ToolTip1.SetToolTip(Me.TableLayoutPanel2, resources.GetString("TableLayoutPanel2.ToolTip"))
        '
        'Label_Retirada
        '
        Me.Label_Retirada.AccessibleDescription = Nothing
        Me.Label_Retirada.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_Retirada, "Label_Retirada")
        Me.Label_Retirada.BackColor = System.Drawing.Color.LightGray
        Me.Label_Retirada.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Retirada.Name = "Label_Retirada"
        Me.Label_Retirada.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.Label_Retirada, resources.GetString("Label_Retirada.ToolTip"))
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Name = "Label2"
        Me.Label2.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.LightGray
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Name = "Label5"
        Me.Label5.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Name = "Label3"
        Me.Label3.Tag = "1"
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
        'frmRetiradaCaixa
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Titulo_Label)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRetiradaCaixa"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Retirada_000 As System.Windows.Forms.TextBox
    Friend WithEvents Item_000 As System.Windows.Forms.Label
    Friend WithEvents Acumulado_000 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Saldo_000 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_Retirada As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Titulo_Label As System.Windows.Forms.Label
    Friend WithEvents Saldo_001 As System.Windows.Forms.Label
    Friend WithEvents Acumulado_001 As System.Windows.Forms.Label
    Friend WithEvents Retirada_001 As System.Windows.Forms.TextBox
    Friend WithEvents Item_001 As System.Windows.Forms.Label
    Friend WithEvents Saldo_002 As System.Windows.Forms.Label
    Friend WithEvents Acumulado_002 As System.Windows.Forms.Label
    Friend WithEvents Retirada_002 As System.Windows.Forms.TextBox
    Friend WithEvents Item_002 As System.Windows.Forms.Label
    Friend WithEvents Saldo_005 As System.Windows.Forms.Label
    Friend WithEvents Acumulado_005 As System.Windows.Forms.Label
    Friend WithEvents Retirada_005 As System.Windows.Forms.TextBox
    Friend WithEvents Item_005 As System.Windows.Forms.Label
    Friend WithEvents Saldo_004 As System.Windows.Forms.Label
    Friend WithEvents Acumulado_004 As System.Windows.Forms.Label
    Friend WithEvents Retirada_004 As System.Windows.Forms.TextBox
    Friend WithEvents Item_004 As System.Windows.Forms.Label
    Friend WithEvents Saldo_003 As System.Windows.Forms.Label
    Friend WithEvents Acumulado_003 As System.Windows.Forms.Label
    Friend WithEvents Retirada_003 As System.Windows.Forms.TextBox
    Friend WithEvents Item_003 As System.Windows.Forms.Label
End Class
