<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBancoDados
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

        'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Form Designer
        'It can be modified using the Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBancoDados))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImplantaBanco_Button = New System.Windows.Forms.Button()
        Me.Provedor = New System.Windows.Forms.TextBox()
        Me.BancoDados = New System.Windows.Forms.TextBox()
        Me.PastaBancoComanda = New System.Windows.Forms.TextBox()
        Me.Senha = New System.Windows.Forms.TextBox()
        Me.StringConexao = New System.Windows.Forms.TextBox()
        Me.MostraSenha_Button = New System.Windows.Forms.Button()
        Me.GeraScript_Button = New System.Windows.Forms.Button()
        Me.Ajuda_Button = New System.Windows.Forms.Button()
        Me.TesteConexao_Button = New System.Windows.Forms.Button()
        Me.SelecionaPasta1 = New System.Windows.Forms.Button()
        Me.PastaBancoPedidos = New System.Windows.Forms.TextBox()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Salvar_Button = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImplantaBanco_Button
        '
        Me.ImplantaBanco_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        resources.ApplyResources(Me.ImplantaBanco_Button, "ImplantaBanco_Button")
        Me.ImplantaBanco_Button.ForeColor = System.Drawing.Color.Maroon
        Me.ImplantaBanco_Button.Name = "ImplantaBanco_Button"
        Me.ImplantaBanco_Button.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.ImplantaBanco_Button, resources.GetString("ImplantaBanco_Button.ToolTip"))
        Me.ImplantaBanco_Button.UseVisualStyleBackColor = False
        '
        'Provedor
        '
        Me.Provedor.BackColor = System.Drawing.SystemColors.Window
        Me.Provedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Provedor, "Provedor")
        Me.Provedor.ForeColor = System.Drawing.Color.Navy
        Me.Provedor.Name = "Provedor"
        Me.ToolTip1.SetToolTip(Me.Provedor, resources.GetString("Provedor.ToolTip"))
        '
        'BancoDados
        '
        Me.BancoDados.BackColor = System.Drawing.SystemColors.Window
        Me.BancoDados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.BancoDados, "BancoDados")
        Me.BancoDados.ForeColor = System.Drawing.Color.Navy
        Me.BancoDados.Name = "BancoDados"
        Me.ToolTip1.SetToolTip(Me.BancoDados, resources.GetString("BancoDados.ToolTip"))
        '
        'PastaBancoComanda
        '
        Me.PastaBancoComanda.BackColor = System.Drawing.SystemColors.Window
        Me.PastaBancoComanda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PastaBancoComanda, "PastaBancoComanda")
        Me.PastaBancoComanda.ForeColor = System.Drawing.Color.Navy
        Me.PastaBancoComanda.Name = "PastaBancoComanda"
        Me.ToolTip1.SetToolTip(Me.PastaBancoComanda, resources.GetString("PastaBancoComanda.ToolTip"))
        '
        'Senha
        '
        Me.Senha.BackColor = System.Drawing.SystemColors.Info
        Me.Senha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Senha, "Senha")
        Me.Senha.ForeColor = System.Drawing.Color.Navy
        Me.Senha.Name = "Senha"
        Me.Senha.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.Senha, resources.GetString("Senha.ToolTip"))
        Me.Senha.UseSystemPasswordChar = True
        '
        'StringConexao
        '
        Me.StringConexao.BackColor = System.Drawing.SystemColors.Info
        Me.StringConexao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.StringConexao, "StringConexao")
        Me.StringConexao.ForeColor = System.Drawing.Color.Navy
        Me.StringConexao.Name = "StringConexao"
        Me.StringConexao.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.StringConexao, resources.GetString("StringConexao.ToolTip"))
        '
        'MostraSenha_Button
        '
        Me.MostraSenha_Button.Image = My.Resources.MostraSenha
        resources.ApplyResources(Me.MostraSenha_Button, "MostraSenha_Button")
        Me.MostraSenha_Button.Name = "MostraSenha_Button"
        Me.ToolTip1.SetToolTip(Me.MostraSenha_Button, resources.GetString("MostraSenha_Button.ToolTip"))
        Me.MostraSenha_Button.UseVisualStyleBackColor = True
        '
        'GeraScript_Button
        '
        Me.GeraScript_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        resources.ApplyResources(Me.GeraScript_Button, "GeraScript_Button")
        Me.GeraScript_Button.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GeraScript_Button.Name = "GeraScript_Button"
        Me.GeraScript_Button.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.GeraScript_Button, resources.GetString("GeraScript_Button.ToolTip"))
        Me.GeraScript_Button.UseVisualStyleBackColor = False
        '
        'Ajuda_Button
        '
        resources.ApplyResources(Me.Ajuda_Button, "Ajuda_Button")
        Me.Ajuda_Button.Name = "Ajuda_Button"
        Me.ToolTip1.SetToolTip(Me.Ajuda_Button, resources.GetString("Ajuda_Button.ToolTip"))
        Me.Ajuda_Button.UseVisualStyleBackColor = True
        '
        'TesteConexao_Button
        '
        Me.TesteConexao_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        resources.ApplyResources(Me.TesteConexao_Button, "TesteConexao_Button")
        Me.TesteConexao_Button.ForeColor = System.Drawing.Color.Green
        Me.TesteConexao_Button.Name = "TesteConexao_Button"
        Me.TesteConexao_Button.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.TesteConexao_Button, resources.GetString("TesteConexao_Button.ToolTip"))
        Me.TesteConexao_Button.UseVisualStyleBackColor = False
        '
        'SelecionaPasta1
        '
        Me.SelecionaPasta1.BackColor = System.Drawing.SystemColors.Control
        Me.SelecionaPasta1.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelecionaPasta1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelecionaPasta1.Image = My.Resources.SelecionaPasta
        resources.ApplyResources(Me.SelecionaPasta1, "SelecionaPasta1")
        Me.SelecionaPasta1.Name = "SelecionaPasta1"
        Me.SelecionaPasta1.TabStop = False
        Me.SelecionaPasta1.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.SelecionaPasta1, resources.GetString("SelecionaPasta1.ToolTip"))
        Me.SelecionaPasta1.UseVisualStyleBackColor = False
        '
        'PastaBancoPedidos
        '
        Me.PastaBancoPedidos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PastaBancoPedidos, "PastaBancoPedidos")
        Me.PastaBancoPedidos.ForeColor = System.Drawing.Color.Navy
        Me.PastaBancoPedidos.Name = "PastaBancoPedidos"
        Me.ToolTip1.SetToolTip(Me.PastaBancoPedidos, resources.GetString("PastaBancoPedidos.ToolTip"))
        '
        'Cancelar_Button
        '
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Button, resources.GetString("Cancelar_Button.ToolTip"))
        '
        'Salvar_Button
        '
        resources.ApplyResources(Me.Salvar_Button, "Salvar_Button")
        Me.Salvar_Button.ForeColor = System.Drawing.Color.Green
        Me.Salvar_Button.Name = "Salvar_Button"
        Me.ToolTip1.SetToolTip(Me.Salvar_Button, resources.GetString("Salvar_Button.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PastaBancoPedidos)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.SelecionaPasta1)
        Me.Panel1.Controls.Add(Me.TesteConexao_Button)
        Me.Panel1.Controls.Add(Me.Ajuda_Button)
        Me.Panel1.Controls.Add(Me.GeraScript_Button)
        Me.Panel1.Controls.Add(Me.MostraSenha_Button)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.StringConexao)
        Me.Panel1.Controls.Add(Me.Senha)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PastaBancoComanda)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.BancoDados)
        Me.Panel1.Controls.Add(Me.Provedor)
        Me.Panel1.Controls.Add(Me.ImplantaBanco_Button)
        Me.Panel1.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Salvar_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'frmBancoDados
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmBancoDados"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ImplantaBanco_Button As System.Windows.Forms.Button
    Friend WithEvents Provedor As System.Windows.Forms.TextBox
    Friend WithEvents BancoDados As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PastaBancoComanda As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Senha As System.Windows.Forms.TextBox
    Friend WithEvents StringConexao As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MostraSenha_Button As System.Windows.Forms.Button
    Friend WithEvents GeraScript_Button As System.Windows.Forms.Button
    Friend WithEvents Ajuda_Button As System.Windows.Forms.Button
    Friend WithEvents TesteConexao_Button As System.Windows.Forms.Button
    Public WithEvents SelecionaPasta1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PastaBancoPedidos As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Salvar_Button As System.Windows.Forms.Button
End Class
