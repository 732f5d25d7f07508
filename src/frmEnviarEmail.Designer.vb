<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnviarEmail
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnviarEmail))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.EnviarButton = New System.Windows.Forms.Button
        Me.CancelarButton = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.EmailConfirma = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Observação = New System.Windows.Forms.TextBox
        Me.RadioButtonOutros = New System.Windows.Forms.RadioButton
        Me.RadioButtonProrrogaPrazo = New System.Windows.Forms.RadioButton
        Me.RadioButtonLicPeriodo = New System.Windows.Forms.RadioButton
        Me.Banco = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Deposito = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.EMail = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.UF = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.CEP = New System.Windows.Forms.TextBox
        Me.Municipio = New System.Windows.Forms.TextBox
        Me.Endereço = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label_Aplicativo = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label_Identificação = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CNPJ_CPF = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Nome = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Data_msk = New System.Windows.Forms.MaskedTextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.AccessibleDescription = Nothing
        Me.SplitContainer1.AccessibleName = Nothing
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.BackgroundImage = Nothing
        Me.SplitContainer1.Font = Nothing
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AccessibleDescription = Nothing
        Me.SplitContainer1.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.BackgroundImage = Nothing
        Me.SplitContainer1.Panel1.Controls.Add(Me.EnviarButton)
        Me.SplitContainer1.Panel1.Font = Nothing
        Me.ToolTip1.SetToolTip(Me.SplitContainer1.Panel1, resources.GetString("SplitContainer1.Panel1.ToolTip"))
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AccessibleDescription = Nothing
        Me.SplitContainer1.Panel2.AccessibleName = Nothing
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.BackgroundImage = Nothing
        Me.SplitContainer1.Panel2.Controls.Add(Me.CancelarButton)
        Me.SplitContainer1.Panel2.Font = Nothing
        Me.ToolTip1.SetToolTip(Me.SplitContainer1.Panel2, resources.GetString("SplitContainer1.Panel2.ToolTip"))
        Me.SplitContainer1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.SplitContainer1, resources.GetString("SplitContainer1.ToolTip"))
        '
        'EnviarButton
        '
        Me.EnviarButton.AccessibleDescription = Nothing
        Me.EnviarButton.AccessibleName = Nothing
        resources.ApplyResources(Me.EnviarButton, "EnviarButton")
        Me.EnviarButton.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.EnviarButton.BackgroundImage = Nothing
        Me.EnviarButton.ForeColor = System.Drawing.Color.Green
        Me.EnviarButton.Name = "EnviarButton"
        Me.ToolTip1.SetToolTip(Me.EnviarButton, resources.GetString("EnviarButton.ToolTip"))
        Me.EnviarButton.UseVisualStyleBackColor = False
        '
        'CancelarButton
        '
        Me.CancelarButton.AccessibleDescription = Nothing
        Me.CancelarButton.AccessibleName = Nothing
        resources.ApplyResources(Me.CancelarButton, "CancelarButton")
        Me.CancelarButton.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CancelarButton.BackgroundImage = Nothing
        Me.CancelarButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelarButton.ForeColor = System.Drawing.Color.Maroon
        Me.CancelarButton.Name = "CancelarButton"
        Me.ToolTip1.SetToolTip(Me.CancelarButton, resources.GetString("CancelarButton.ToolTip"))
        Me.CancelarButton.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.EmailConfirma)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Observação)
        Me.GroupBox1.Controls.Add(Me.RadioButtonOutros)
        Me.GroupBox1.Controls.Add(Me.RadioButtonProrrogaPrazo)
        Me.GroupBox1.Controls.Add(Me.RadioButtonLicPeriodo)
        Me.GroupBox1.Controls.Add(Me.Banco)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Deposito)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.EMail)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.UF)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.CEP)
        Me.GroupBox1.Controls.Add(Me.Municipio)
        Me.GroupBox1.Controls.Add(Me.Endereço)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label_Aplicativo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label_Identificação)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.CNPJ_CPF)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Nome)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Data_msk)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'EmailConfirma
        '
        Me.EmailConfirma.AccessibleDescription = Nothing
        Me.EmailConfirma.AccessibleName = Nothing
        resources.ApplyResources(Me.EmailConfirma, "EmailConfirma")
        Me.EmailConfirma.BackgroundImage = Nothing
        Me.EmailConfirma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EmailConfirma.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.EmailConfirma.ForeColor = System.Drawing.Color.Navy
        Me.EmailConfirma.Name = "EmailConfirma"
        Me.EmailConfirma.Tag = ""
        Me.ToolTip1.SetToolTip(Me.EmailConfirma, resources.GetString("EmailConfirma.ToolTip"))
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = Nothing
        Me.Label13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Font = Nothing
        Me.Label13.Name = "Label13"
        Me.ToolTip1.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'Observação
        '
        Me.Observação.AccessibleDescription = Nothing
        Me.Observação.AccessibleName = Nothing
        resources.ApplyResources(Me.Observação, "Observação")
        Me.Observação.BackgroundImage = Nothing
        Me.Observação.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Observação.ForeColor = System.Drawing.Color.Navy
        Me.Observação.Name = "Observação"
        Me.Observação.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Observação, resources.GetString("Observação.ToolTip"))
        '
        'RadioButtonOutros
        '
        Me.RadioButtonOutros.AccessibleDescription = Nothing
        Me.RadioButtonOutros.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonOutros, "RadioButtonOutros")
        Me.RadioButtonOutros.BackgroundImage = Nothing
        Me.RadioButtonOutros.Font = Nothing
        Me.RadioButtonOutros.Name = "RadioButtonOutros"
        Me.ToolTip1.SetToolTip(Me.RadioButtonOutros, resources.GetString("RadioButtonOutros.ToolTip"))
        Me.RadioButtonOutros.UseVisualStyleBackColor = True
        '
        'RadioButtonProrrogaPrazo
        '
        Me.RadioButtonProrrogaPrazo.AccessibleDescription = Nothing
        Me.RadioButtonProrrogaPrazo.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonProrrogaPrazo, "RadioButtonProrrogaPrazo")
        Me.RadioButtonProrrogaPrazo.BackgroundImage = Nothing
        Me.RadioButtonProrrogaPrazo.Font = Nothing
        Me.RadioButtonProrrogaPrazo.Name = "RadioButtonProrrogaPrazo"
        Me.ToolTip1.SetToolTip(Me.RadioButtonProrrogaPrazo, resources.GetString("RadioButtonProrrogaPrazo.ToolTip"))
        Me.RadioButtonProrrogaPrazo.UseVisualStyleBackColor = True
        '
        'RadioButtonLicPeriodo
        '
        Me.RadioButtonLicPeriodo.AccessibleDescription = Nothing
        Me.RadioButtonLicPeriodo.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonLicPeriodo, "RadioButtonLicPeriodo")
        Me.RadioButtonLicPeriodo.BackgroundImage = Nothing
        Me.RadioButtonLicPeriodo.Checked = True
        Me.RadioButtonLicPeriodo.Font = Nothing
        Me.RadioButtonLicPeriodo.Name = "RadioButtonLicPeriodo"
        Me.RadioButtonLicPeriodo.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButtonLicPeriodo, resources.GetString("RadioButtonLicPeriodo.ToolTip"))
        Me.RadioButtonLicPeriodo.UseVisualStyleBackColor = True
        '
        'Banco
        '
        Me.Banco.AccessibleDescription = Nothing
        Me.Banco.AccessibleName = Nothing
        resources.ApplyResources(Me.Banco, "Banco")
        Me.Banco.BackgroundImage = Nothing
        Me.Banco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Banco.ForeColor = System.Drawing.Color.Navy
        Me.Banco.Name = "Banco"
        Me.Banco.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Banco, resources.GetString("Banco.ToolTip"))
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = Nothing
        Me.Label11.AccessibleName = Nothing
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Font = Nothing
        Me.Label11.Name = "Label11"
        Me.ToolTip1.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'Deposito
        '
        Me.Deposito.AccessibleDescription = Nothing
        Me.Deposito.AccessibleName = Nothing
        resources.ApplyResources(Me.Deposito, "Deposito")
        Me.Deposito.BackgroundImage = Nothing
        Me.Deposito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Deposito.ForeColor = System.Drawing.Color.Navy
        Me.Deposito.Name = "Deposito"
        Me.Deposito.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Deposito, resources.GetString("Deposito.ToolTip"))
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Font = Nothing
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'EMail
        '
        Me.EMail.AccessibleDescription = Nothing
        Me.EMail.AccessibleName = Nothing
        resources.ApplyResources(Me.EMail, "EMail")
        Me.EMail.BackgroundImage = Nothing
        Me.EMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EMail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.EMail.ForeColor = System.Drawing.Color.Navy
        Me.EMail.Name = "EMail"
        Me.EMail.Tag = ""
        Me.ToolTip1.SetToolTip(Me.EMail, resources.GetString("EMail.ToolTip"))
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Font = Nothing
        Me.Label9.Name = "Label9"
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'UF
        '
        Me.UF.AccessibleDescription = Nothing
        Me.UF.AccessibleName = Nothing
        resources.ApplyResources(Me.UF, "UF")
        Me.UF.BackgroundImage = Nothing
        Me.UF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.UF.ForeColor = System.Drawing.Color.Navy
        Me.UF.Name = "UF"
        Me.UF.Tag = ""
        Me.ToolTip1.SetToolTip(Me.UF, resources.GetString("UF.ToolTip"))
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = Nothing
        Me.Label8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Font = Nothing
        Me.Label8.Name = "Label8"
        Me.ToolTip1.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'CEP
        '
        Me.CEP.AccessibleDescription = Nothing
        Me.CEP.AccessibleName = Nothing
        resources.ApplyResources(Me.CEP, "CEP")
        Me.CEP.BackgroundImage = Nothing
        Me.CEP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CEP.ForeColor = System.Drawing.Color.Navy
        Me.CEP.Name = "CEP"
        Me.CEP.Tag = ""
        Me.ToolTip1.SetToolTip(Me.CEP, resources.GetString("CEP.ToolTip"))
        '
        'Municipio
        '
        Me.Municipio.AccessibleDescription = Nothing
        Me.Municipio.AccessibleName = Nothing
        resources.ApplyResources(Me.Municipio, "Municipio")
        Me.Municipio.BackgroundImage = Nothing
        Me.Municipio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Municipio.ForeColor = System.Drawing.Color.Navy
        Me.Municipio.Name = "Municipio"
        Me.Municipio.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Municipio, resources.GetString("Municipio.ToolTip"))
        '
        'Endereço
        '
        Me.Endereço.AccessibleDescription = Nothing
        Me.Endereço.AccessibleName = Nothing
        resources.ApplyResources(Me.Endereço, "Endereço")
        Me.Endereço.BackgroundImage = Nothing
        Me.Endereço.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Endereço.ForeColor = System.Drawing.Color.Navy
        Me.Endereço.Name = "Endereço"
        Me.Endereço.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Endereço, resources.GetString("Endereço.ToolTip"))
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Font = Nothing
        Me.Label7.Name = "Label7"
        Me.ToolTip1.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Font = Nothing
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Font = Nothing
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Font = Nothing
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'Label_Aplicativo
        '
        Me.Label_Aplicativo.AccessibleDescription = Nothing
        Me.Label_Aplicativo.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_Aplicativo, "Label_Aplicativo")
        Me.Label_Aplicativo.BackColor = System.Drawing.SystemColors.Window
        Me.Label_Aplicativo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Aplicativo.ForeColor = System.Drawing.Color.Maroon
        Me.Label_Aplicativo.Name = "Label_Aplicativo"
        Me.ToolTip1.SetToolTip(Me.Label_Aplicativo, resources.GetString("Label_Aplicativo.ToolTip"))
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Font = Nothing
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'Label_Identificação
        '
        Me.Label_Identificação.AccessibleDescription = Nothing
        Me.Label_Identificação.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_Identificação, "Label_Identificação")
        Me.Label_Identificação.BackColor = System.Drawing.SystemColors.Window
        Me.Label_Identificação.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Identificação.ForeColor = System.Drawing.Color.Maroon
        Me.Label_Identificação.Name = "Label_Identificação"
        Me.ToolTip1.SetToolTip(Me.Label_Identificação, resources.GetString("Label_Identificação.ToolTip"))
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Font = Nothing
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'CNPJ_CPF
        '
        Me.CNPJ_CPF.AccessibleDescription = Nothing
        Me.CNPJ_CPF.AccessibleName = Nothing
        resources.ApplyResources(Me.CNPJ_CPF, "CNPJ_CPF")
        Me.CNPJ_CPF.BackgroundImage = Nothing
        Me.CNPJ_CPF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNPJ_CPF.ForeColor = System.Drawing.Color.Navy
        Me.CNPJ_CPF.Name = "CNPJ_CPF"
        Me.CNPJ_CPF.Tag = ""
        Me.ToolTip1.SetToolTip(Me.CNPJ_CPF, resources.GetString("CNPJ_CPF.ToolTip"))
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Nome
        '
        Me.Nome.AccessibleDescription = Nothing
        Me.Nome.AccessibleName = Nothing
        resources.ApplyResources(Me.Nome, "Nome")
        Me.Nome.BackgroundImage = Nothing
        Me.Nome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Nome.ForeColor = System.Drawing.Color.Navy
        Me.Nome.Name = "Nome"
        Me.Nome.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Nome, resources.GetString("Nome.ToolTip"))
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = Nothing
        Me.Label12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Font = Nothing
        Me.Label12.Name = "Label12"
        Me.ToolTip1.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'Data_msk
        '
        Me.Data_msk.AccessibleDescription = Nothing
        Me.Data_msk.AccessibleName = Nothing
        resources.ApplyResources(Me.Data_msk, "Data_msk")
        Me.Data_msk.BackgroundImage = Nothing
        Me.Data_msk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Data_msk.ForeColor = System.Drawing.Color.Navy
        Me.Data_msk.Name = "Data_msk"
        Me.ToolTip1.SetToolTip(Me.Data_msk, resources.GetString("Data_msk.ToolTip"))
        Me.Data_msk.ValidatingType = GetType(Date)
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 150
        '
        'frmEnviarEmail
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnviarEmail"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Data_msk As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents EnviarButton As System.Windows.Forms.Button
    Friend WithEvents CancelarButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Nome As System.Windows.Forms.TextBox
    Friend WithEvents CNPJ_CPF As System.Windows.Forms.TextBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label_Identificação As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Aplicativo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Municipio As System.Windows.Forms.TextBox
    Friend WithEvents Endereço As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents UF As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CEP As System.Windows.Forms.TextBox
    Friend WithEvents Banco As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Deposito As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents EMail As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonOutros As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonProrrogaPrazo As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonLicPeriodo As System.Windows.Forms.RadioButton
    Friend WithEvents Observação As System.Windows.Forms.TextBox
    Friend WithEvents EmailConfirma As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
