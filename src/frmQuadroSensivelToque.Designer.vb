Partial Class frmQuadroSensivelToque
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuadroSensivelToque))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Titulo_Label = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ImpedirRetorno_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.h_img_4 = New System.Windows.Forms.TextBox()
        Me.w_img_4 = New System.Windows.Forms.TextBox()
        Me.f_bt_4 = New System.Windows.Forms.TextBox()
        Me.h_bt_4 = New System.Windows.Forms.TextBox()
        Me.w_bt_4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.f_bt_3 = New System.Windows.Forms.TextBox()
        Me.h_bt_3 = New System.Windows.Forms.TextBox()
        Me.w_bt_3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fim_bt_2 = New System.Windows.Forms.TextBox()
        Me.ini_bt_2 = New System.Windows.Forms.TextBox()
        Me.f_bt_2 = New System.Windows.Forms.TextBox()
        Me.h_bt_2 = New System.Windows.Forms.TextBox()
        Me.w_bt_2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Config = New System.Windows.Forms.Button()
        Me.Aplicar_Config = New System.Windows.Forms.Button()
        Me.f_bt_1 = New System.Windows.Forms.TextBox()
        Me.h_bt_1 = New System.Windows.Forms.TextBox()
        Me.w_bt_1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Obs_Label = New System.Windows.Forms.Label()
        Me.Obs_TextBox = New System.Windows.Forms.TextBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Comandar_Button = New System.Windows.Forms.Button()
        Me.Menos_Button = New System.Windows.Forms.Button()
        Me.Mais_Button = New System.Windows.Forms.Button()
        Me.Quantidade_TextBox = New System.Windows.Forms.TextBox()
        Me.Garcom_Label = New System.Windows.Forms.Label()
        Me.Produto_Label = New System.Windows.Forms.Label()
        Me.Mesa_Label = New System.Windows.Forms.Label()
        Me.Add_Lista_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Salvar_Button = New System.Windows.Forms.Button()
        Me.Excluir_Button = New System.Windows.Forms.Button()
        Me.Obs_Button = New System.Windows.Forms.Button()
        Me.Teclado_Panel = New System.Windows.Forms.Panel()
        Me.Ponto = New System.Windows.Forms.Label()
        Me.Espaco = New System.Windows.Forms.Label()
        Me.Label_M = New System.Windows.Forms.Label()
        Me.Label_N = New System.Windows.Forms.Label()
        Me.Label_B = New System.Windows.Forms.Label()
        Me.Label_V = New System.Windows.Forms.Label()
        Me.Label_C = New System.Windows.Forms.Label()
        Me.Label_X = New System.Windows.Forms.Label()
        Me.Label_Z = New System.Windows.Forms.Label()
        Me.Label_D = New System.Windows.Forms.Label()
        Me.Label_Ç = New System.Windows.Forms.Label()
        Me.Label_L = New System.Windows.Forms.Label()
        Me.Label_K = New System.Windows.Forms.Label()
        Me.Label_J = New System.Windows.Forms.Label()
        Me.Label_H = New System.Windows.Forms.Label()
        Me.Label_G = New System.Windows.Forms.Label()
        Me.Label_F = New System.Windows.Forms.Label()
        Me.Label_S = New System.Windows.Forms.Label()
        Me.Label_A = New System.Windows.Forms.Label()
        Me.Label_P = New System.Windows.Forms.Label()
        Me.Label_O = New System.Windows.Forms.Label()
        Me.Label_I = New System.Windows.Forms.Label()
        Me.Label_U = New System.Windows.Forms.Label()
        Me.Label_Y = New System.Windows.Forms.Label()
        Me.Label_T = New System.Windows.Forms.Label()
        Me.Label_R = New System.Windows.Forms.Label()
        Me.Label_E = New System.Windows.Forms.Label()
        Me.Label_W = New System.Windows.Forms.Label()
        Me.Label_Q = New System.Windows.Forms.Label()
        Me.CaixaAlta = New System.Windows.Forms.Label()
        Me.Enter_ = New System.Windows.Forms.Label()
        Me.Virgula = New System.Windows.Forms.Label()
        Me.Label_0 = New System.Windows.Forms.Label()
        Me.Label_9 = New System.Windows.Forms.Label()
        Me.Label_8 = New System.Windows.Forms.Label()
        Me.Label_7 = New System.Windows.Forms.Label()
        Me.Label_6 = New System.Windows.Forms.Label()
        Me.Label_5 = New System.Windows.Forms.Label()
        Me.Label_4 = New System.Windows.Forms.Label()
        Me.BackSpace = New System.Windows.Forms.Label()
        Me.Label_3 = New System.Windows.Forms.Label()
        Me.Label_2 = New System.Windows.Forms.Label()
        Me.Label_1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Config_Button = New System.Windows.Forms.Button()
        Me.AtivarCta_Button = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Config_quadro1_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Config_Q_Contas_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Config_Q_grupos_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Config_Q_produtos_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ImageList_Produtos = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Teclado_Panel.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(189, 2)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(45, 46, 45, 46)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(56, 234)
        Me.FlowLayoutPanel1.TabIndex = 1
        Me.FlowLayoutPanel1.Visible = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel2.AutoScroll = True
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(294, 2)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(56, 234)
        Me.FlowLayoutPanel2.TabIndex = 2
        Me.FlowLayoutPanel2.Visible = False
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel3.AutoScroll = True
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(394, 2)
        Me.FlowLayoutPanel3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(57, 234)
        Me.FlowLayoutPanel3.TabIndex = 3
        Me.FlowLayoutPanel3.Visible = False
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel4.AutoScroll = True
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(150, 741)
        Me.FlowLayoutPanel4.TabIndex = 4
        Me.FlowLayoutPanel4.Visible = False
        '
        'Titulo_Label
        '
        Me.Titulo_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Titulo_Label.Dock = System.Windows.Forms.DockStyle.Top
        Me.Titulo_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titulo_Label.ForeColor = System.Drawing.Color.Blue
        Me.Titulo_Label.Location = New System.Drawing.Point(0, 0)
        Me.Titulo_Label.Name = "Titulo_Label"
        Me.Titulo_Label.Size = New System.Drawing.Size(1289, 33)
        Me.Titulo_Label.TabIndex = 5
        Me.Titulo_Label.Text = "Label1"
        Me.Titulo_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel3)
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel2)
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel4)
        Me.Panel1.Location = New System.Drawing.Point(0, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1408, 741)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ImpedirRetorno_CheckBox)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.h_img_4)
        Me.GroupBox1.Controls.Add(Me.w_img_4)
        Me.GroupBox1.Controls.Add(Me.f_bt_4)
        Me.GroupBox1.Controls.Add(Me.h_bt_4)
        Me.GroupBox1.Controls.Add(Me.w_bt_4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.f_bt_3)
        Me.GroupBox1.Controls.Add(Me.h_bt_3)
        Me.GroupBox1.Controls.Add(Me.w_bt_3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.fim_bt_2)
        Me.GroupBox1.Controls.Add(Me.ini_bt_2)
        Me.GroupBox1.Controls.Add(Me.f_bt_2)
        Me.GroupBox1.Controls.Add(Me.h_bt_2)
        Me.GroupBox1.Controls.Add(Me.w_bt_2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox1.Controls.Add(Me.f_bt_1)
        Me.GroupBox1.Controls.Add(Me.h_bt_1)
        Me.GroupBox1.Controls.Add(Me.w_bt_1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(166, 302)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(533, 391)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Configurações"
        Me.GroupBox1.Visible = False
        '
        'ImpedirRetorno_CheckBox
        '
        Me.ImpedirRetorno_CheckBox.AutoSize = True
        Me.ImpedirRetorno_CheckBox.Checked = True
        Me.ImpedirRetorno_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ImpedirRetorno_CheckBox.ForeColor = System.Drawing.Color.Black
        Me.ImpedirRetorno_CheckBox.Location = New System.Drawing.Point(21, 289)
        Me.ImpedirRetorno_CheckBox.Name = "ImpedirRetorno_CheckBox"
        Me.ImpedirRetorno_CheckBox.Size = New System.Drawing.Size(490, 24)
        Me.ImpedirRetorno_CheckBox.TabIndex = 33
        Me.ImpedirRetorno_CheckBox.Text = "Impedir retorno ao quadro de mesas se tem lançamentos na lista."
        Me.ToolTip1.SetToolTip(Me.ImpedirRetorno_CheckBox, "marque para impedir o retorno ao painel de mesas se tem lançamentos a comandar.")
        Me.ImpedirRetorno_CheckBox.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(433, 253)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 20)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "a"
        '
        'h_img_4
        '
        Me.h_img_4.ForeColor = System.Drawing.Color.Maroon
        Me.h_img_4.Location = New System.Drawing.Point(454, 250)
        Me.h_img_4.MaxLength = 3
        Me.h_img_4.Name = "h_img_4"
        Me.h_img_4.Size = New System.Drawing.Size(42, 26)
        Me.h_img_4.TabIndex = 30
        Me.h_img_4.Tag = "2"
        Me.h_img_4.Text = "74"
        Me.h_img_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.h_img_4, "altura imagem produto (74)")
        '
        'w_img_4
        '
        Me.w_img_4.ForeColor = System.Drawing.Color.Maroon
        Me.w_img_4.Location = New System.Drawing.Point(388, 250)
        Me.w_img_4.MaxLength = 3
        Me.w_img_4.Name = "w_img_4"
        Me.w_img_4.Size = New System.Drawing.Size(41, 26)
        Me.w_img_4.TabIndex = 29
        Me.w_img_4.Tag = "2"
        Me.w_img_4.Text = "68"
        Me.w_img_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.w_img_4, "largura imagem produto (68)")
        '
        'f_bt_4
        '
        Me.f_bt_4.ForeColor = System.Drawing.Color.Maroon
        Me.f_bt_4.Location = New System.Drawing.Point(318, 250)
        Me.f_bt_4.MaxLength = 2
        Me.f_bt_4.Name = "f_bt_4"
        Me.f_bt_4.Size = New System.Drawing.Size(40, 26)
        Me.f_bt_4.TabIndex = 28
        Me.f_bt_4.Tag = "4"
        Me.f_bt_4.Text = "14"
        Me.f_bt_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.f_bt_4, "tamanho da fonte (14)")
        '
        'h_bt_4
        '
        Me.h_bt_4.ForeColor = System.Drawing.Color.Maroon
        Me.h_bt_4.Location = New System.Drawing.Point(244, 250)
        Me.h_bt_4.MaxLength = 3
        Me.h_bt_4.Name = "h_bt_4"
        Me.h_bt_4.Size = New System.Drawing.Size(43, 26)
        Me.h_bt_4.TabIndex = 27
        Me.h_bt_4.Tag = "4"
        Me.h_bt_4.Text = "130"
        Me.h_bt_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.h_bt_4, "altura do botão (130)")
        '
        'w_bt_4
        '
        Me.w_bt_4.ForeColor = System.Drawing.Color.Maroon
        Me.w_bt_4.Location = New System.Drawing.Point(165, 250)
        Me.w_bt_4.MaxLength = 3
        Me.w_bt_4.Name = "w_bt_4"
        Me.w_bt_4.Size = New System.Drawing.Size(46, 26)
        Me.w_bt_4.TabIndex = 26
        Me.w_bt_4.Tag = "4"
        Me.w_bt_4.Text = "170"
        Me.w_bt_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.w_bt_4, "largura do botão (170)")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(15, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(508, 20)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Quadro produtos:      largura       altura        fonte        dimensão imag" & _
    "em "
        '
        'f_bt_3
        '
        Me.f_bt_3.ForeColor = System.Drawing.Color.Maroon
        Me.f_bt_3.Location = New System.Drawing.Point(318, 183)
        Me.f_bt_3.MaxLength = 2
        Me.f_bt_3.Name = "f_bt_3"
        Me.f_bt_3.Size = New System.Drawing.Size(40, 26)
        Me.f_bt_3.TabIndex = 24
        Me.f_bt_3.Tag = "3"
        Me.f_bt_3.Text = "14"
        Me.f_bt_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.f_bt_3, "tamanho da fonte (14)")
        '
        'h_bt_3
        '
        Me.h_bt_3.ForeColor = System.Drawing.Color.Maroon
        Me.h_bt_3.Location = New System.Drawing.Point(244, 183)
        Me.h_bt_3.MaxLength = 3
        Me.h_bt_3.Name = "h_bt_3"
        Me.h_bt_3.Size = New System.Drawing.Size(43, 26)
        Me.h_bt_3.TabIndex = 23
        Me.h_bt_3.Tag = "3"
        Me.h_bt_3.Text = "120"
        Me.h_bt_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.h_bt_3, "altura do botão (120)")
        '
        'w_bt_3
        '
        Me.w_bt_3.ForeColor = System.Drawing.Color.Maroon
        Me.w_bt_3.Location = New System.Drawing.Point(165, 183)
        Me.w_bt_3.MaxLength = 3
        Me.w_bt_3.Name = "w_bt_3"
        Me.w_bt_3.Size = New System.Drawing.Size(46, 26)
        Me.w_bt_3.TabIndex = 22
        Me.w_bt_3.Tag = "3"
        Me.w_bt_3.Text = "150"
        Me.w_bt_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.w_bt_3, "largura do botão (150)")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(341, 20)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Quadro grupos:         largura       altura        fonte"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(433, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 20)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "a"
        '
        'fim_bt_2
        '
        Me.fim_bt_2.ForeColor = System.Drawing.Color.Maroon
        Me.fim_bt_2.Location = New System.Drawing.Point(454, 117)
        Me.fim_bt_2.MaxLength = 4
        Me.fim_bt_2.Name = "fim_bt_2"
        Me.fim_bt_2.Size = New System.Drawing.Size(42, 26)
        Me.fim_bt_2.TabIndex = 19
        Me.fim_bt_2.Tag = "2"
        Me.fim_bt_2.Text = "60"
        Me.fim_bt_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.fim_bt_2, "código final (60)")
        '
        'ini_bt_2
        '
        Me.ini_bt_2.ForeColor = System.Drawing.Color.Maroon
        Me.ini_bt_2.Location = New System.Drawing.Point(388, 117)
        Me.ini_bt_2.MaxLength = 4
        Me.ini_bt_2.Name = "ini_bt_2"
        Me.ini_bt_2.Size = New System.Drawing.Size(41, 26)
        Me.ini_bt_2.TabIndex = 18
        Me.ini_bt_2.Tag = "2"
        Me.ini_bt_2.Text = "1"
        Me.ini_bt_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ini_bt_2, "código inicial (1)")
        '
        'f_bt_2
        '
        Me.f_bt_2.ForeColor = System.Drawing.Color.Maroon
        Me.f_bt_2.Location = New System.Drawing.Point(318, 117)
        Me.f_bt_2.MaxLength = 2
        Me.f_bt_2.Name = "f_bt_2"
        Me.f_bt_2.Size = New System.Drawing.Size(40, 26)
        Me.f_bt_2.TabIndex = 17
        Me.f_bt_2.Tag = "2"
        Me.f_bt_2.Text = "14"
        Me.f_bt_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.f_bt_2, "tamanho da fonte (14)")
        '
        'h_bt_2
        '
        Me.h_bt_2.ForeColor = System.Drawing.Color.Maroon
        Me.h_bt_2.Location = New System.Drawing.Point(244, 117)
        Me.h_bt_2.MaxLength = 3
        Me.h_bt_2.Name = "h_bt_2"
        Me.h_bt_2.Size = New System.Drawing.Size(43, 26)
        Me.h_bt_2.TabIndex = 16
        Me.h_bt_2.Tag = "2"
        Me.h_bt_2.Text = "120"
        Me.h_bt_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.h_bt_2, "altura do botão (120)")
        '
        'w_bt_2
        '
        Me.w_bt_2.ForeColor = System.Drawing.Color.Maroon
        Me.w_bt_2.Location = New System.Drawing.Point(165, 117)
        Me.w_bt_2.MaxLength = 3
        Me.w_bt_2.Name = "w_bt_2"
        Me.w_bt_2.Size = New System.Drawing.Size(46, 26)
        Me.w_bt_2.TabIndex = 15
        Me.w_bt_2.Tag = "2"
        Me.w_bt_2.Text = "150"
        Me.w_bt_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.w_bt_2, "largura do botão (150)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(13, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(489, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Quadro mesas:          largura       altura         fonte        intervalo có" & _
    "digo"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Cancelar_Config, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Aplicar_Config, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 333)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(527, 55)
        Me.TableLayoutPanel2.TabIndex = 13
        '
        'Cancelar_Config
        '
        Me.Cancelar_Config.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancelar_Config.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Config.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Cancelar_Config.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Config.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Cancelar_Config.Location = New System.Drawing.Point(300, 9)
        Me.Cancelar_Config.Name = "Cancelar_Config"
        Me.Cancelar_Config.Size = New System.Drawing.Size(110, 37)
        Me.Cancelar_Config.TabIndex = 6
        Me.Cancelar_Config.Text = "&Cancelar"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Config, "fecha o painel sem salvar as alterações.")
        '
        'Aplicar_Config
        '
        Me.Aplicar_Config.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Aplicar_Config.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Aplicar_Config.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Aplicar_Config.ForeColor = System.Drawing.Color.Green
        Me.Aplicar_Config.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Aplicar_Config.Location = New System.Drawing.Point(116, 9)
        Me.Aplicar_Config.Name = "Aplicar_Config"
        Me.Aplicar_Config.Size = New System.Drawing.Size(110, 37)
        Me.Aplicar_Config.TabIndex = 5
        Me.Aplicar_Config.Text = "&Aplicar"
        Me.ToolTip1.SetToolTip(Me.Aplicar_Config, "salva as alterações e fecha o formulário. ")
        '
        'f_bt_1
        '
        Me.f_bt_1.ForeColor = System.Drawing.Color.Maroon
        Me.f_bt_1.Location = New System.Drawing.Point(318, 55)
        Me.f_bt_1.MaxLength = 2
        Me.f_bt_1.Name = "f_bt_1"
        Me.f_bt_1.Size = New System.Drawing.Size(40, 26)
        Me.f_bt_1.TabIndex = 3
        Me.f_bt_1.Tag = "1"
        Me.f_bt_1.Text = "14"
        Me.f_bt_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.f_bt_1, "tamanho da fonte (14)")
        '
        'h_bt_1
        '
        Me.h_bt_1.ForeColor = System.Drawing.Color.Maroon
        Me.h_bt_1.Location = New System.Drawing.Point(244, 55)
        Me.h_bt_1.MaxLength = 3
        Me.h_bt_1.Name = "h_bt_1"
        Me.h_bt_1.Size = New System.Drawing.Size(43, 26)
        Me.h_bt_1.TabIndex = 2
        Me.h_bt_1.Tag = "1"
        Me.h_bt_1.Text = "320"
        Me.h_bt_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.h_bt_1, "altura do botão (320)")
        '
        'w_bt_1
        '
        Me.w_bt_1.ForeColor = System.Drawing.Color.Maroon
        Me.w_bt_1.Location = New System.Drawing.Point(165, 55)
        Me.w_bt_1.MaxLength = 3
        Me.w_bt_1.Name = "w_bt_1"
        Me.w_bt_1.Size = New System.Drawing.Size(46, 26)
        Me.w_bt_1.TabIndex = 1
        Me.w_bt_1.Tag = "1"
        Me.w_bt_1.Text = "300"
        Me.w_bt_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.w_bt_1, "largura do botão (300)")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(15, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(349, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Quadro garçons:       largura        altura        fonte."
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Obs_Label)
        Me.Panel2.Controls.Add(Me.Obs_TextBox)
        Me.Panel2.Controls.Add(Me.ListView1)
        Me.Panel2.Controls.Add(Me.Comandar_Button)
        Me.Panel2.Controls.Add(Me.Menos_Button)
        Me.Panel2.Controls.Add(Me.Mais_Button)
        Me.Panel2.Controls.Add(Me.Quantidade_TextBox)
        Me.Panel2.Controls.Add(Me.Garcom_Label)
        Me.Panel2.Controls.Add(Me.Produto_Label)
        Me.Panel2.Controls.Add(Me.Mesa_Label)
        Me.Panel2.Controls.Add(Me.Add_Lista_Button)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel2.Controls.Add(Me.Teclado_Panel)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Green
        Me.Panel2.Location = New System.Drawing.Point(719, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(570, 741)
        Me.Panel2.TabIndex = 5
        Me.Panel2.Visible = False
        '
        'Obs_Label
        '
        Me.Obs_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obs_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obs_Label.Location = New System.Drawing.Point(36, 325)
        Me.Obs_Label.Name = "Obs_Label"
        Me.Obs_Label.Size = New System.Drawing.Size(495, 22)
        Me.Obs_Label.TabIndex = 48
        Me.Obs_Label.Text = "Observação no pedido"
        Me.Obs_Label.Visible = False
        '
        'Obs_TextBox
        '
        Me.Obs_TextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Obs_TextBox.Location = New System.Drawing.Point(36, 347)
        Me.Obs_TextBox.MaxLength = 200
        Me.Obs_TextBox.Multiline = True
        Me.Obs_TextBox.Name = "Obs_TextBox"
        Me.Obs_TextBox.Size = New System.Drawing.Size(495, 64)
        Me.Obs_TextBox.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.Obs_TextBox, "observação no pedido")
        Me.Obs_TextBox.Visible = False
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(2, 323)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(564, 294)
        Me.ListView1.TabIndex = 12
        Me.ListView1.Tag = "0"
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'Comandar_Button
        '
        Me.Comandar_Button.Enabled = False
        Me.Comandar_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comandar_Button.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Comandar_Button.Location = New System.Drawing.Point(170, 647)
        Me.Comandar_Button.Name = "Comandar_Button"
        Me.Comandar_Button.Size = New System.Drawing.Size(226, 70)
        Me.Comandar_Button.TabIndex = 14
        Me.Comandar_Button.Text = "Comandar"
        Me.ToolTip1.SetToolTip(Me.Comandar_Button, "salva os produtos da lista acima.")
        Me.Comandar_Button.UseVisualStyleBackColor = True
        '
        'Menos_Button
        '
        Me.Menos_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menos_Button.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Menos_Button.Location = New System.Drawing.Point(104, 121)
        Me.Menos_Button.Name = "Menos_Button"
        Me.Menos_Button.Size = New System.Drawing.Size(83, 72)
        Me.Menos_Button.TabIndex = 6
        Me.Menos_Button.Text = "-"
        Me.ToolTip1.SetToolTip(Me.Menos_Button, "subtrae 1 a quantidade do produto")
        Me.Menos_Button.UseVisualStyleBackColor = True
        '
        'Mais_Button
        '
        Me.Mais_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mais_Button.ForeColor = System.Drawing.Color.Green
        Me.Mais_Button.Location = New System.Drawing.Point(380, 121)
        Me.Mais_Button.Name = "Mais_Button"
        Me.Mais_Button.Size = New System.Drawing.Size(83, 72)
        Me.Mais_Button.TabIndex = 8
        Me.Mais_Button.Text = " + "
        Me.ToolTip1.SetToolTip(Me.Mais_Button, "adiciona 1 a quantidade do produto")
        Me.Mais_Button.UseVisualStyleBackColor = True
        '
        'Quantidade_TextBox
        '
        Me.Quantidade_TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quantidade_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.Quantidade_TextBox.Location = New System.Drawing.Point(228, 142)
        Me.Quantidade_TextBox.MaxLength = 12
        Me.Quantidade_TextBox.Name = "Quantidade_TextBox"
        Me.Quantidade_TextBox.Size = New System.Drawing.Size(110, 32)
        Me.Quantidade_TextBox.TabIndex = 7
        Me.Quantidade_TextBox.Text = "1"
        Me.Quantidade_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.Quantidade_TextBox, "quantidade do produto")
        '
        'Garcom_Label
        '
        Me.Garcom_Label.Dock = System.Windows.Forms.DockStyle.Top
        Me.Garcom_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Garcom_Label.ForeColor = System.Drawing.Color.Maroon
        Me.Garcom_Label.Location = New System.Drawing.Point(0, 0)
        Me.Garcom_Label.Name = "Garcom_Label"
        Me.Garcom_Label.Size = New System.Drawing.Size(566, 31)
        Me.Garcom_Label.TabIndex = 0
        Me.Garcom_Label.Text = "Carlos Pereira"
        Me.Garcom_Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Garcom_Label, "garçom")
        '
        'Produto_Label
        '
        Me.Produto_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Produto_Label.ForeColor = System.Drawing.Color.Green
        Me.Produto_Label.Location = New System.Drawing.Point(3, 72)
        Me.Produto_Label.Name = "Produto_Label"
        Me.Produto_Label.Size = New System.Drawing.Size(566, 32)
        Me.Produto_Label.TabIndex = 2
        Me.Produto_Label.Text = "Cerveja Brahma 600 ml"
        Me.Produto_Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Produto_Label, "produto selecionado")
        '
        'Mesa_Label
        '
        Me.Mesa_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mesa_Label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mesa_Label.Location = New System.Drawing.Point(3, 36)
        Me.Mesa_Label.Name = "Mesa_Label"
        Me.Mesa_Label.Size = New System.Drawing.Size(561, 28)
        Me.Mesa_Label.TabIndex = 1
        Me.Mesa_Label.Text = "Mesa 01"
        Me.Mesa_Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Mesa_Label, "conta")
        '
        'Add_Lista_Button
        '
        Me.Add_Lista_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Lista_Button.Location = New System.Drawing.Point(170, 222)
        Me.Add_Lista_Button.Name = "Add_Lista_Button"
        Me.Add_Lista_Button.Size = New System.Drawing.Size(226, 70)
        Me.Add_Lista_Button.TabIndex = 9
        Me.Add_Lista_Button.Text = "Adicionar na Lista"
        Me.ToolTip1.SetToolTip(Me.Add_Lista_Button, "adiciona o produto selecionado na lista abaixo")
        Me.Add_Lista_Button.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Salvar_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Excluir_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Obs_Button, 3, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 221)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(566, 70)
        Me.TableLayoutPanel1.TabIndex = 46
        Me.TableLayoutPanel1.Visible = False
        '
        'Cancelar_Button
        '
        Me.Cancelar_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Cancelar_Button.Location = New System.Drawing.Point(418, 6)
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.Cancelar_Button.Size = New System.Drawing.Size(98, 57)
        Me.Cancelar_Button.TabIndex = 2
        Me.Cancelar_Button.Text = "&Cancelar"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Button, "cancela a alteração")
        '
        'Salvar_Button
        '
        Me.Salvar_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Salvar_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Salvar_Button.ForeColor = System.Drawing.Color.Blue
        Me.Salvar_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Salvar_Button.Location = New System.Drawing.Point(46, 6)
        Me.Salvar_Button.Name = "Salvar_Button"
        Me.Salvar_Button.Size = New System.Drawing.Size(98, 57)
        Me.Salvar_Button.TabIndex = 1
        Me.Salvar_Button.Text = "&Salvar"
        Me.ToolTip1.SetToolTip(Me.Salvar_Button, "salva a alteração")
        '
        'Excluir_Button
        '
        Me.Excluir_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Excluir_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Excluir_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Excluir_Button.ForeColor = System.Drawing.Color.Red
        Me.Excluir_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Excluir_Button.Location = New System.Drawing.Point(170, 6)
        Me.Excluir_Button.Name = "Excluir_Button"
        Me.Excluir_Button.Size = New System.Drawing.Size(98, 57)
        Me.Excluir_Button.TabIndex = 3
        Me.Excluir_Button.Text = "&Excluir"
        Me.ToolTip1.SetToolTip(Me.Excluir_Button, "exclui o item selecionado")
        '
        'Obs_Button
        '
        Me.Obs_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Obs_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Obs_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Obs_Button.ForeColor = System.Drawing.Color.Green
        Me.Obs_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Obs_Button.Location = New System.Drawing.Point(294, 6)
        Me.Obs_Button.Name = "Obs_Button"
        Me.Obs_Button.Size = New System.Drawing.Size(98, 57)
        Me.Obs_Button.TabIndex = 4
        Me.Obs_Button.Text = "&Obs"
        Me.ToolTip1.SetToolTip(Me.Obs_Button, "inclui ou altera a observação no pedido do produto.")
        '
        'Teclado_Panel
        '
        Me.Teclado_Panel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Teclado_Panel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Teclado_Panel.Controls.Add(Me.Ponto)
        Me.Teclado_Panel.Controls.Add(Me.Espaco)
        Me.Teclado_Panel.Controls.Add(Me.Label_M)
        Me.Teclado_Panel.Controls.Add(Me.Label_N)
        Me.Teclado_Panel.Controls.Add(Me.Label_B)
        Me.Teclado_Panel.Controls.Add(Me.Label_V)
        Me.Teclado_Panel.Controls.Add(Me.Label_C)
        Me.Teclado_Panel.Controls.Add(Me.Label_X)
        Me.Teclado_Panel.Controls.Add(Me.Label_Z)
        Me.Teclado_Panel.Controls.Add(Me.Label_D)
        Me.Teclado_Panel.Controls.Add(Me.Label_Ç)
        Me.Teclado_Panel.Controls.Add(Me.Label_L)
        Me.Teclado_Panel.Controls.Add(Me.Label_K)
        Me.Teclado_Panel.Controls.Add(Me.Label_J)
        Me.Teclado_Panel.Controls.Add(Me.Label_H)
        Me.Teclado_Panel.Controls.Add(Me.Label_G)
        Me.Teclado_Panel.Controls.Add(Me.Label_F)
        Me.Teclado_Panel.Controls.Add(Me.Label_S)
        Me.Teclado_Panel.Controls.Add(Me.Label_A)
        Me.Teclado_Panel.Controls.Add(Me.Label_P)
        Me.Teclado_Panel.Controls.Add(Me.Label_O)
        Me.Teclado_Panel.Controls.Add(Me.Label_I)
        Me.Teclado_Panel.Controls.Add(Me.Label_U)
        Me.Teclado_Panel.Controls.Add(Me.Label_Y)
        Me.Teclado_Panel.Controls.Add(Me.Label_T)
        Me.Teclado_Panel.Controls.Add(Me.Label_R)
        Me.Teclado_Panel.Controls.Add(Me.Label_E)
        Me.Teclado_Panel.Controls.Add(Me.Label_W)
        Me.Teclado_Panel.Controls.Add(Me.Label_Q)
        Me.Teclado_Panel.Controls.Add(Me.CaixaAlta)
        Me.Teclado_Panel.Controls.Add(Me.Enter_)
        Me.Teclado_Panel.Controls.Add(Me.Virgula)
        Me.Teclado_Panel.Controls.Add(Me.Label_0)
        Me.Teclado_Panel.Controls.Add(Me.Label_9)
        Me.Teclado_Panel.Controls.Add(Me.Label_8)
        Me.Teclado_Panel.Controls.Add(Me.Label_7)
        Me.Teclado_Panel.Controls.Add(Me.Label_6)
        Me.Teclado_Panel.Controls.Add(Me.Label_5)
        Me.Teclado_Panel.Controls.Add(Me.Label_4)
        Me.Teclado_Panel.Controls.Add(Me.BackSpace)
        Me.Teclado_Panel.Controls.Add(Me.Label_3)
        Me.Teclado_Panel.Controls.Add(Me.Label_2)
        Me.Teclado_Panel.Controls.Add(Me.Label_1)
        Me.Teclado_Panel.Location = New System.Drawing.Point(3, 413)
        Me.Teclado_Panel.Name = "Teclado_Panel"
        Me.Teclado_Panel.Size = New System.Drawing.Size(563, 316)
        Me.Teclado_Panel.TabIndex = 49
        Me.Teclado_Panel.Visible = False
        '
        'Ponto
        '
        Me.Ponto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Ponto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ponto.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Ponto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ponto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Ponto.Location = New System.Drawing.Point(397, 253)
        Me.Ponto.Name = "Ponto"
        Me.Ponto.Size = New System.Drawing.Size(40, 44)
        Me.Ponto.TabIndex = 151
        Me.Ponto.Tag = "46"
        Me.Ponto.Text = "."
        Me.Ponto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Espaco
        '
        Me.Espaco.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Espaco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Espaco.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Espaco.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Espaco.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Espaco.Location = New System.Drawing.Point(95, 251)
        Me.Espaco.Name = "Espaco"
        Me.Espaco.Size = New System.Drawing.Size(283, 44)
        Me.Espaco.TabIndex = 150
        Me.Espaco.Tag = "32"
        Me.Espaco.Text = "Espaço"
        Me.Espaco.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_M
        '
        Me.Label_M.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_M.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_M.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_M.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_M.Location = New System.Drawing.Point(338, 190)
        Me.Label_M.Name = "Label_M"
        Me.Label_M.Size = New System.Drawing.Size(40, 44)
        Me.Label_M.TabIndex = 137
        Me.Label_M.Tag = "77"
        Me.Label_M.Text = "M"
        Me.Label_M.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_N
        '
        Me.Label_N.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_N.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_N.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_N.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_N.Location = New System.Drawing.Point(285, 190)
        Me.Label_N.Name = "Label_N"
        Me.Label_N.Size = New System.Drawing.Size(40, 44)
        Me.Label_N.TabIndex = 136
        Me.Label_N.Tag = "78"
        Me.Label_N.Text = "N"
        Me.Label_N.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_B
        '
        Me.Label_B.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_B.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_B.Location = New System.Drawing.Point(232, 190)
        Me.Label_B.Name = "Label_B"
        Me.Label_B.Size = New System.Drawing.Size(40, 44)
        Me.Label_B.TabIndex = 135
        Me.Label_B.Tag = "66"
        Me.Label_B.Text = "B"
        Me.Label_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_V
        '
        Me.Label_V.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_V.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_V.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_V.Location = New System.Drawing.Point(179, 190)
        Me.Label_V.Name = "Label_V"
        Me.Label_V.Size = New System.Drawing.Size(40, 44)
        Me.Label_V.TabIndex = 134
        Me.Label_V.Tag = "86"
        Me.Label_V.Text = "V"
        Me.Label_V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_C
        '
        Me.Label_C.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_C.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_C.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_C.Location = New System.Drawing.Point(126, 190)
        Me.Label_C.Name = "Label_C"
        Me.Label_C.Size = New System.Drawing.Size(40, 44)
        Me.Label_C.TabIndex = 133
        Me.Label_C.Tag = "67"
        Me.Label_C.Text = "C"
        Me.Label_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_X
        '
        Me.Label_X.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_X.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_X.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_X.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_X.Location = New System.Drawing.Point(73, 190)
        Me.Label_X.Name = "Label_X"
        Me.Label_X.Size = New System.Drawing.Size(40, 44)
        Me.Label_X.TabIndex = 132
        Me.Label_X.Tag = "88"
        Me.Label_X.Text = "X"
        Me.Label_X.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Z
        '
        Me.Label_Z.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Z.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Z.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Z.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Z.Location = New System.Drawing.Point(20, 190)
        Me.Label_Z.Name = "Label_Z"
        Me.Label_Z.Size = New System.Drawing.Size(40, 44)
        Me.Label_Z.TabIndex = 131
        Me.Label_Z.Tag = "90"
        Me.Label_Z.Text = "Z"
        Me.Label_Z.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_D
        '
        Me.Label_D.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_D.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_D.Location = New System.Drawing.Point(126, 133)
        Me.Label_D.Name = "Label_D"
        Me.Label_D.Size = New System.Drawing.Size(40, 44)
        Me.Label_D.TabIndex = 123
        Me.Label_D.Tag = "68"
        Me.Label_D.Text = "D"
        Me.Label_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Ç
        '
        Me.Label_Ç.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ç.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Ç.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_Ç.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Ç.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Ç.Location = New System.Drawing.Point(497, 133)
        Me.Label_Ç.Name = "Label_Ç"
        Me.Label_Ç.Size = New System.Drawing.Size(40, 44)
        Me.Label_Ç.TabIndex = 130
        Me.Label_Ç.Tag = "128"
        Me.Label_Ç.Text = "Ç"
        Me.Label_Ç.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_L
        '
        Me.Label_L.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_L.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_L.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_L.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_L.Location = New System.Drawing.Point(444, 133)
        Me.Label_L.Name = "Label_L"
        Me.Label_L.Size = New System.Drawing.Size(40, 44)
        Me.Label_L.TabIndex = 129
        Me.Label_L.Tag = "76"
        Me.Label_L.Text = "L"
        Me.Label_L.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_K
        '
        Me.Label_K.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_K.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_K.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_K.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_K.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_K.Location = New System.Drawing.Point(391, 133)
        Me.Label_K.Name = "Label_K"
        Me.Label_K.Size = New System.Drawing.Size(40, 44)
        Me.Label_K.TabIndex = 128
        Me.Label_K.Tag = "75"
        Me.Label_K.Text = "K"
        Me.Label_K.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_J
        '
        Me.Label_J.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_J.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_J.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_J.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_J.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_J.Location = New System.Drawing.Point(338, 133)
        Me.Label_J.Name = "Label_J"
        Me.Label_J.Size = New System.Drawing.Size(40, 44)
        Me.Label_J.TabIndex = 127
        Me.Label_J.Tag = "74"
        Me.Label_J.Text = "J"
        Me.Label_J.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_H
        '
        Me.Label_H.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_H.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_H.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_H.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_H.Location = New System.Drawing.Point(285, 133)
        Me.Label_H.Name = "Label_H"
        Me.Label_H.Size = New System.Drawing.Size(40, 44)
        Me.Label_H.TabIndex = 126
        Me.Label_H.Tag = "72"
        Me.Label_H.Text = "H"
        Me.Label_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_G
        '
        Me.Label_G.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_G.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_G.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_G.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_G.Location = New System.Drawing.Point(232, 133)
        Me.Label_G.Name = "Label_G"
        Me.Label_G.Size = New System.Drawing.Size(40, 44)
        Me.Label_G.TabIndex = 125
        Me.Label_G.Tag = "71"
        Me.Label_G.Text = "G"
        Me.Label_G.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_F
        '
        Me.Label_F.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_F.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_F.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F.Location = New System.Drawing.Point(179, 133)
        Me.Label_F.Name = "Label_F"
        Me.Label_F.Size = New System.Drawing.Size(40, 44)
        Me.Label_F.TabIndex = 124
        Me.Label_F.Tag = "70"
        Me.Label_F.Text = "F"
        Me.Label_F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_S
        '
        Me.Label_S.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_S.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_S.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_S.Location = New System.Drawing.Point(73, 133)
        Me.Label_S.Name = "Label_S"
        Me.Label_S.Size = New System.Drawing.Size(40, 44)
        Me.Label_S.TabIndex = 122
        Me.Label_S.Tag = "83"
        Me.Label_S.Text = "S"
        Me.Label_S.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_A
        '
        Me.Label_A.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_A.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_A.Location = New System.Drawing.Point(20, 133)
        Me.Label_A.Name = "Label_A"
        Me.Label_A.Size = New System.Drawing.Size(40, 44)
        Me.Label_A.TabIndex = 121
        Me.Label_A.Tag = "65"
        Me.Label_A.Text = "A"
        Me.Label_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_P
        '
        Me.Label_P.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_P.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_P.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_P.Location = New System.Drawing.Point(497, 76)
        Me.Label_P.Name = "Label_P"
        Me.Label_P.Size = New System.Drawing.Size(40, 44)
        Me.Label_P.TabIndex = 120
        Me.Label_P.Tag = "80"
        Me.Label_P.Text = "P"
        Me.Label_P.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_O
        '
        Me.Label_O.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_O.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_O.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_O.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_O.Location = New System.Drawing.Point(444, 76)
        Me.Label_O.Name = "Label_O"
        Me.Label_O.Size = New System.Drawing.Size(40, 44)
        Me.Label_O.TabIndex = 119
        Me.Label_O.Tag = "79"
        Me.Label_O.Text = "O"
        Me.Label_O.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_I
        '
        Me.Label_I.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_I.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_I.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_I.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_I.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_I.Location = New System.Drawing.Point(391, 76)
        Me.Label_I.Name = "Label_I"
        Me.Label_I.Size = New System.Drawing.Size(40, 44)
        Me.Label_I.TabIndex = 118
        Me.Label_I.Tag = "73"
        Me.Label_I.Text = "I"
        Me.Label_I.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_U
        '
        Me.Label_U.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_U.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_U.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_U.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_U.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_U.Location = New System.Drawing.Point(338, 76)
        Me.Label_U.Name = "Label_U"
        Me.Label_U.Size = New System.Drawing.Size(40, 44)
        Me.Label_U.TabIndex = 117
        Me.Label_U.Tag = "85"
        Me.Label_U.Text = "U"
        Me.Label_U.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Y
        '
        Me.Label_Y.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Y.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Y.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_Y.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Y.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Y.Location = New System.Drawing.Point(285, 76)
        Me.Label_Y.Name = "Label_Y"
        Me.Label_Y.Size = New System.Drawing.Size(40, 44)
        Me.Label_Y.TabIndex = 116
        Me.Label_Y.Tag = "89"
        Me.Label_Y.Text = "Y"
        Me.Label_Y.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_T
        '
        Me.Label_T.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_T.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_T.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_T.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_T.Location = New System.Drawing.Point(232, 76)
        Me.Label_T.Name = "Label_T"
        Me.Label_T.Size = New System.Drawing.Size(40, 44)
        Me.Label_T.TabIndex = 115
        Me.Label_T.Tag = "84"
        Me.Label_T.Text = "T"
        Me.Label_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_R
        '
        Me.Label_R.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_R.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_R.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_R.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_R.Location = New System.Drawing.Point(179, 76)
        Me.Label_R.Name = "Label_R"
        Me.Label_R.Size = New System.Drawing.Size(40, 44)
        Me.Label_R.TabIndex = 114
        Me.Label_R.Tag = "82"
        Me.Label_R.Text = "R"
        Me.Label_R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_E
        '
        Me.Label_E.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_E.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_E.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_E.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_E.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_E.Location = New System.Drawing.Point(126, 76)
        Me.Label_E.Name = "Label_E"
        Me.Label_E.Size = New System.Drawing.Size(40, 44)
        Me.Label_E.TabIndex = 113
        Me.Label_E.Tag = "69"
        Me.Label_E.Text = "E"
        Me.Label_E.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_W
        '
        Me.Label_W.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_W.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_W.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_W.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_W.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_W.Location = New System.Drawing.Point(73, 76)
        Me.Label_W.Name = "Label_W"
        Me.Label_W.Size = New System.Drawing.Size(40, 44)
        Me.Label_W.TabIndex = 112
        Me.Label_W.Tag = "87"
        Me.Label_W.Text = "W"
        Me.Label_W.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Q
        '
        Me.Label_Q.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Q.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Q.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label_Q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Q.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Q.Location = New System.Drawing.Point(20, 76)
        Me.Label_Q.Name = "Label_Q"
        Me.Label_Q.Size = New System.Drawing.Size(40, 44)
        Me.Label_Q.TabIndex = 111
        Me.Label_Q.Tag = "81"
        Me.Label_Q.Text = "Q"
        Me.Label_Q.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CaixaAlta
        '
        Me.CaixaAlta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CaixaAlta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CaixaAlta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.CaixaAlta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CaixaAlta.Image = CType(resources.GetObject("CaixaAlta.Image"), System.Drawing.Image)
        Me.CaixaAlta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CaixaAlta.Location = New System.Drawing.Point(20, 249)
        Me.CaixaAlta.Name = "CaixaAlta"
        Me.CaixaAlta.Size = New System.Drawing.Size(40, 44)
        Me.CaixaAlta.TabIndex = 140
        Me.CaixaAlta.Tag = "255"
        Me.CaixaAlta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CaixaAlta, "converte para caixa alta ou baixa")
        '
        'Enter_
        '
        Me.Enter_.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Enter_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Enter_.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.0!, System.Drawing.FontStyle.Bold)
        Me.Enter_.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Enter_.Image = CType(resources.GetObject("Enter_.Image"), System.Drawing.Image)
        Me.Enter_.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Enter_.Location = New System.Drawing.Point(463, 251)
        Me.Enter_.Name = "Enter_"
        Me.Enter_.Size = New System.Drawing.Size(74, 44)
        Me.Enter_.TabIndex = 154
        Me.Enter_.Tag = "13"
        Me.Enter_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Enter_, "Enter")
        '
        'Virgula
        '
        Me.Virgula.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Virgula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Virgula.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Virgula.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Virgula.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Virgula.Location = New System.Drawing.Point(397, 192)
        Me.Virgula.Name = "Virgula"
        Me.Virgula.Size = New System.Drawing.Size(40, 44)
        Me.Virgula.TabIndex = 138
        Me.Virgula.Tag = "44"
        Me.Virgula.Text = ","
        Me.Virgula.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_0
        '
        Me.Label_0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_0.Location = New System.Drawing.Point(497, 19)
        Me.Label_0.Name = "Label_0"
        Me.Label_0.Size = New System.Drawing.Size(40, 44)
        Me.Label_0.TabIndex = 110
        Me.Label_0.Tag = "48"
        Me.Label_0.Text = "0"
        Me.Label_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_9
        '
        Me.Label_9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_9.Location = New System.Drawing.Point(444, 19)
        Me.Label_9.Name = "Label_9"
        Me.Label_9.Size = New System.Drawing.Size(40, 44)
        Me.Label_9.TabIndex = 109
        Me.Label_9.Tag = "57"
        Me.Label_9.Text = "9"
        Me.Label_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_8
        '
        Me.Label_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_8.Location = New System.Drawing.Point(391, 19)
        Me.Label_8.Name = "Label_8"
        Me.Label_8.Size = New System.Drawing.Size(40, 44)
        Me.Label_8.TabIndex = 108
        Me.Label_8.Tag = "56"
        Me.Label_8.Text = "8"
        Me.Label_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_7
        '
        Me.Label_7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_7.Location = New System.Drawing.Point(338, 19)
        Me.Label_7.Name = "Label_7"
        Me.Label_7.Size = New System.Drawing.Size(40, 44)
        Me.Label_7.TabIndex = 107
        Me.Label_7.Tag = "55"
        Me.Label_7.Text = "7"
        Me.Label_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_6
        '
        Me.Label_6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_6.Location = New System.Drawing.Point(285, 19)
        Me.Label_6.Name = "Label_6"
        Me.Label_6.Size = New System.Drawing.Size(40, 44)
        Me.Label_6.TabIndex = 106
        Me.Label_6.Tag = "54"
        Me.Label_6.Text = "6"
        Me.Label_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_5
        '
        Me.Label_5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_5.Location = New System.Drawing.Point(232, 19)
        Me.Label_5.Name = "Label_5"
        Me.Label_5.Size = New System.Drawing.Size(40, 44)
        Me.Label_5.TabIndex = 105
        Me.Label_5.Tag = "53"
        Me.Label_5.Text = "5"
        Me.Label_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_4
        '
        Me.Label_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_4.Location = New System.Drawing.Point(179, 19)
        Me.Label_4.Name = "Label_4"
        Me.Label_4.Size = New System.Drawing.Size(40, 44)
        Me.Label_4.TabIndex = 104
        Me.Label_4.Tag = "52"
        Me.Label_4.Text = "4"
        Me.Label_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BackSpace
        '
        Me.BackSpace.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackSpace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BackSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.0!, System.Drawing.FontStyle.Bold)
        Me.BackSpace.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BackSpace.Image = CType(resources.GetObject("BackSpace.Image"), System.Drawing.Image)
        Me.BackSpace.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BackSpace.Location = New System.Drawing.Point(463, 192)
        Me.BackSpace.Name = "BackSpace"
        Me.BackSpace.Size = New System.Drawing.Size(74, 44)
        Me.BackSpace.TabIndex = 139
        Me.BackSpace.Tag = "8"
        Me.BackSpace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.BackSpace, "back space")
        '
        'Label_3
        '
        Me.Label_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_3.Location = New System.Drawing.Point(126, 19)
        Me.Label_3.Name = "Label_3"
        Me.Label_3.Size = New System.Drawing.Size(40, 44)
        Me.Label_3.TabIndex = 103
        Me.Label_3.Tag = "51"
        Me.Label_3.Text = "3"
        Me.Label_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_2
        '
        Me.Label_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_2.Location = New System.Drawing.Point(73, 19)
        Me.Label_2.Name = "Label_2"
        Me.Label_2.Size = New System.Drawing.Size(40, 44)
        Me.Label_2.TabIndex = 102
        Me.Label_2.Tag = "50"
        Me.Label_2.Text = "2"
        Me.Label_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_1
        '
        Me.Label_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_1.Location = New System.Drawing.Point(20, 19)
        Me.Label_1.Name = "Label_1"
        Me.Label_1.Size = New System.Drawing.Size(40, 44)
        Me.Label_1.TabIndex = 101
        Me.Label_1.Tag = "49"
        Me.Label_1.Text = "1"
        Me.Label_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Config_Button
        '
        Me.Config_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Config_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Config_Button.Image = My.Resources.Resources.Utililarios
        Me.Config_Button.Location = New System.Drawing.Point(1196, 2)
        Me.Config_Button.Name = "Config_Button"
        Me.Config_Button.Size = New System.Drawing.Size(38, 30)
        Me.Config_Button.TabIndex = 6
        Me.Config_Button.Text = "..."
        Me.ToolTip1.SetToolTip(Me.Config_Button, "Configurações")
        Me.Config_Button.UseVisualStyleBackColor = True
        '
        'AtivarCta_Button
        '
        Me.AtivarCta_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AtivarCta_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AtivarCta_Button.Image = My.Resources.Resources.ContaDesativada
        Me.AtivarCta_Button.Location = New System.Drawing.Point(1196, 2)
        Me.AtivarCta_Button.Name = "AtivarCta_Button"
        Me.AtivarCta_Button.Size = New System.Drawing.Size(38, 30)
        Me.AtivarCta_Button.TabIndex = 7
        Me.AtivarCta_Button.Text = "..."
        Me.ToolTip1.SetToolTip(Me.AtivarCta_Button, "Ativar conta desativada")
        Me.AtivarCta_Button.UseVisualStyleBackColor = True
        Me.AtivarCta_Button.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 10000
        Me.Timer2.Tag = "0"
        '
        'Config_quadro1_ToolStripMenuItem
        '
        Me.Config_quadro1_ToolStripMenuItem.Image = My.Resources.Resources.Garcons
        Me.Config_quadro1_ToolStripMenuItem.Name = "Config_quadro1_ToolStripMenuItem"
        Me.Config_quadro1_ToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.Config_quadro1_ToolStripMenuItem.Text = "Configuração quadro &garcons"
        '
        'Config_Q_Contas_ToolStripMenuItem
        '
        Me.Config_Q_Contas_ToolStripMenuItem.Image = My.Resources.Resources.Conta
        Me.Config_Q_Contas_ToolStripMenuItem.Name = "Config_Q_Contas_ToolStripMenuItem"
        Me.Config_Q_Contas_ToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.Config_Q_Contas_ToolStripMenuItem.Text = "Configuração quadro &contas"
        '
        'Config_Q_grupos_ToolStripMenuItem
        '
        Me.Config_Q_grupos_ToolStripMenuItem.Image = My.Resources.Resources.CadastroGrupos
        Me.Config_Q_grupos_ToolStripMenuItem.Name = "Config_Q_grupos_ToolStripMenuItem"
        Me.Config_Q_grupos_ToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.Config_Q_grupos_ToolStripMenuItem.Text = "&Configuração quadro gr&upos"
        '
        'Config_Q_produtos_ToolStripMenuItem
        '
        Me.Config_Q_produtos_ToolStripMenuItem.Image = My.Resources.Resources.Produtos
        Me.Config_Q_produtos_ToolStripMenuItem.Name = "Config_Q_produtos_ToolStripMenuItem"
        Me.Config_Q_produtos_ToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.Config_Q_produtos_ToolStripMenuItem.Text = "Configuração quadro &produtos"
        Me.Config_Q_produtos_ToolStripMenuItem.ToolTipText = "clique aqui para alterar o nome da conta"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Config_quadro1_ToolStripMenuItem, Me.Config_Q_Contas_ToolStripMenuItem, Me.Config_Q_grupos_ToolStripMenuItem, Me.Config_Q_produtos_ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(239, 92)
        '
        'ImageList_Produtos
        '
        Me.ImageList_Produtos.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList_Produtos.ImageSize = New System.Drawing.Size(70, 76)
        Me.ImageList_Produtos.TransparentColor = System.Drawing.Color.Transparent
        '
        'Timer1
        '
        Me.Timer1.Interval = 30000
        Me.Timer1.Tag = "0"
        '
        'frmQuadroSensivelToque
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1289, 774)
        Me.Controls.Add(Me.Config_Button)
        Me.Controls.Add(Me.AtivarCta_Button)
        Me.Controls.Add(Me.Titulo_Label)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MinimizeBox = False
        Me.Name = "frmQuadroSensivelToque"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Teclado_Panel.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
