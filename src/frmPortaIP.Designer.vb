<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPortaIP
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPortaIP))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComandaAndroid_LinkLabel = New System.Windows.Forms.LinkLabel()
        Me.IP_Computador = New System.Windows.Forms.Label()
        Me.Label_IP = New System.Windows.Forms.Label()
        Me.Porta_TextBox = New System.Windows.Forms.TextBox()
        Me.Label_Porta = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PedidoCelular_LinkLabel = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout
        Me.Frame1.SuspendLayout
        Me.SuspendLayout
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Aceitar_Button, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 202)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(633, 55)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'Cancelar_Button
        '
        Me.Cancelar_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Cancelar_Button.Location = New System.Drawing.Point(377, 9)
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.Cancelar_Button.Size = New System.Drawing.Size(97, 37)
        Me.Cancelar_Button.TabIndex = 3
        Me.Cancelar_Button.Text = "&Cancelar"
        '
        'Aceitar_Button
        '
        Me.Aceitar_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Aceitar_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Aceitar_Button.ForeColor = System.Drawing.Color.Green
        Me.Aceitar_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Aceitar_Button.Location = New System.Drawing.Point(156, 9)
        Me.Aceitar_Button.Name = "Aceitar_Button"
        Me.Aceitar_Button.Size = New System.Drawing.Size(97, 37)
        Me.Aceitar_Button.TabIndex = 2
        Me.Aceitar_Button.Text = "&Salvar"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label15)
        Me.Frame1.Controls.Add(Me.ComandaAndroid_LinkLabel)
        Me.Frame1.Controls.Add(Me.IP_Computador)
        Me.Frame1.Controls.Add(Me.Label_IP)
        Me.Frame1.Controls.Add(Me.Porta_TextBox)
        Me.Frame1.Controls.Add(Me.Label_Porta)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 9)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(615, 186)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = false
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Location = New System.Drawing.Point(17, 90)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(357, 13)
        Me.Label15.TabIndex = 203
        Me.Label15.Text = "Link para instalação do comanda android em smartphone via Google Play:"
        '
        'ComandaAndroid_LinkLabel
        '
        Me.ComandaAndroid_LinkLabel.AutoSize = true
        Me.ComandaAndroid_LinkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ComandaAndroid_LinkLabel.LinkColor = System.Drawing.Color.Blue
        Me.ComandaAndroid_LinkLabel.Location = New System.Drawing.Point(17, 105)
        Me.ComandaAndroid_LinkLabel.Name = "ComandaAndroid_LinkLabel"
        Me.ComandaAndroid_LinkLabel.Size = New System.Drawing.Size(577, 17)
        Me.ComandaAndroid_LinkLabel.TabIndex = 202
        Me.ComandaAndroid_LinkLabel.TabStop = true
        Me.ComandaAndroid_LinkLabel.Text = "https://play.google.com/store/apps/details?id=br.com.fendeza.comanda1"
        Me.ToolTip1.SetToolTip(Me.ComandaAndroid_LinkLabel, "link de instalação do comanda android no Google Play")
        '
        'IP_Computador
        '
        Me.IP_Computador.BackColor = System.Drawing.Color.White
        Me.IP_Computador.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IP_Computador.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.IP_Computador.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.IP_Computador.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.IP_Computador.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.IP_Computador.Location = New System.Drawing.Point(215, 44)
        Me.IP_Computador.Name = "IP_Computador"
        Me.IP_Computador.Size = New System.Drawing.Size(150, 24)
        Me.IP_Computador.TabIndex = 201
        Me.IP_Computador.Text = "192.168.1.100"
        Me.IP_Computador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.IP_Computador, "ip deste computador")
        '
        'Label_IP
        '
        Me.Label_IP.AutoSize = true
        Me.Label_IP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label_IP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_IP.Location = New System.Drawing.Point(213, 23)
        Me.Label_IP.Name = "Label_IP"
        Me.Label_IP.Size = New System.Drawing.Size(148, 18)
        Me.Label_IP.TabIndex = 200
        Me.Label_IP.Text = "IP deste Computador"
        '
        'Porta_TextBox
        '
        Me.Porta_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Porta_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Porta_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Porta_TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Porta_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Porta_TextBox.Location = New System.Drawing.Point(20, 44)
        Me.Porta_TextBox.MaxLength = 5
        Me.Porta_TextBox.Name = "Porta_TextBox"
        Me.Porta_TextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Porta_TextBox.Size = New System.Drawing.Size(81, 24)
        Me.Porta_TextBox.TabIndex = 197
        Me.Porta_TextBox.Tag = "0"
        Me.Porta_TextBox.Text = "6881"
        Me.ToolTip1.SetToolTip(Me.Porta_TextBox, "porta liberada no WiFi (3000 a 65535)")
        '
        'Label_Porta
        '
        Me.Label_Porta.AutoSize = true
        Me.Label_Porta.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label_Porta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Porta.Location = New System.Drawing.Point(17, 23)
        Me.Label_Porta.Name = "Label_Porta"
        Me.Label_Porta.Size = New System.Drawing.Size(44, 18)
        Me.Label_Porta.TabIndex = 198
        Me.Label_Porta.Text = "Porta"
        '
        'PedidoCelular_LinkLabel
        '
        Me.PedidoCelular_LinkLabel.AutoSize = true
        Me.PedidoCelular_LinkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PedidoCelular_LinkLabel.LinkColor = System.Drawing.Color.Blue
        Me.PedidoCelular_LinkLabel.Location = New System.Drawing.Point(28, 159)
        Me.PedidoCelular_LinkLabel.Name = "PedidoCelular_LinkLabel"
        Me.PedidoCelular_LinkLabel.Size = New System.Drawing.Size(560, 17)
        Me.PedidoCelular_LinkLabel.TabIndex = 204
        Me.PedidoCelular_LinkLabel.TabStop = true
        Me.PedidoCelular_LinkLabel.Text = "https://play.google.com/store/apps/details?id=br.com.fendeza.pedidos"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(28, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(319, 13)
        Me.Label1.TabIndex = 205
        Me.Label1.Text = "Link para instalação do aplicativo android pedidos no smartphone:"
        '
        'frmPortaIP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(633, 257)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PedidoCelular_LinkLabel)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MaximumSize = New System.Drawing.Size(660, 300)
        Me.MinimizeBox = false
        Me.MinimumSize = New System.Drawing.Size(649, 296)
        Me.Name = "frmPortaIP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configura Porta de Comunicação liberada no WiFi"
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.Frame1.ResumeLayout(false)
        Me.Frame1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Porta_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label_Porta As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents IP_Computador As System.Windows.Forms.Label
    Friend WithEvents Label_IP As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComandaAndroid_LinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PedidoCelular_LinkLabel As System.Windows.Forms.LinkLabel
End Class
