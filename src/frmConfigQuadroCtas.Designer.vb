<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigQuadroCtas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigQuadroCtas))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aplicar_Button = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LarguraImagemCta_TextBox = New System.Windows.Forms.TextBox()
        Me.AlturaImagemCta_TextBox = New System.Windows.Forms.TextBox()
        Me.CorQuadroCta_Button = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SolicFecharCta_Label = New System.Windows.Forms.Label()
        Me.AlertaCtaSemMov_Label = New System.Windows.Forms.Label()
        Me.CtaCupomImpr_Label = New System.Windows.Forms.Label()
        Me.CtaComCupom_Label = New System.Windows.Forms.Label()
        Me.CtaEmOper_Label = New System.Windows.Forms.Label()
        Me.CtaSemMov_Label = New System.Windows.Forms.Label()
        Me.CtaComMov_Label = New System.Windows.Forms.Label()
        Me.Largura_Label = New System.Windows.Forms.Label()
        Me.Altura_Label = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Aplicar_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Cancelar_Button
        '
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Button, resources.GetString("Cancelar_Button.ToolTip"))
        '
        'Aplicar_Button
        '
        resources.ApplyResources(Me.Aplicar_Button, "Aplicar_Button")
        Me.Aplicar_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Aplicar_Button.ForeColor = System.Drawing.Color.Green
        Me.Aplicar_Button.Name = "Aplicar_Button"
        Me.ToolTip1.SetToolTip(Me.Aplicar_Button, resources.GetString("Aplicar_Button.ToolTip"))
        '
        'LarguraImagemCta_TextBox
        '
        Me.LarguraImagemCta_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LarguraImagemCta_TextBox, "LarguraImagemCta_TextBox")
        Me.LarguraImagemCta_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.LarguraImagemCta_TextBox.Name = "LarguraImagemCta_TextBox"
        Me.ToolTip1.SetToolTip(Me.LarguraImagemCta_TextBox, resources.GetString("LarguraImagemCta_TextBox.ToolTip"))
        '
        'AlturaImagemCta_TextBox
        '
        Me.AlturaImagemCta_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.AlturaImagemCta_TextBox, "AlturaImagemCta_TextBox")
        Me.AlturaImagemCta_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.AlturaImagemCta_TextBox.Name = "AlturaImagemCta_TextBox"
        Me.ToolTip1.SetToolTip(Me.AlturaImagemCta_TextBox, resources.GetString("AlturaImagemCta_TextBox.ToolTip"))
        '
        'CorQuadroCta_Button
        '
        Me.CorQuadroCta_Button.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CorQuadroCta_Button, "CorQuadroCta_Button")
        Me.CorQuadroCta_Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CorQuadroCta_Button.Name = "CorQuadroCta_Button"
        Me.CorQuadroCta_Button.Tag = "192;255;255"
        Me.ToolTip1.SetToolTip(Me.CorQuadroCta_Button, resources.GetString("CorQuadroCta_Button.ToolTip"))
        Me.CorQuadroCta_Button.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.PictureBox2, resources.GetString("PictureBox2.ToolTip"))
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.PictureBox3, resources.GetString("PictureBox3.ToolTip"))
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.White
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.PictureBox4, resources.GetString("PictureBox4.ToolTip"))
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.White
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.PictureBox5, resources.GetString("PictureBox5.ToolTip"))
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.White
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.PictureBox6, resources.GetString("PictureBox6.ToolTip"))
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.White
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Tag = "6"
        Me.ToolTip1.SetToolTip(Me.PictureBox7, resources.GetString("PictureBox7.ToolTip"))
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SolicFecharCta_Label)
        Me.Panel1.Controls.Add(Me.PictureBox7)
        Me.Panel1.Controls.Add(Me.AlertaCtaSemMov_Label)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.CtaCupomImpr_Label)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.CtaComCupom_Label)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.CtaEmOper_Label)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.CtaSemMov_Label)
        Me.Panel1.Controls.Add(Me.CtaComMov_Label)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Largura_Label)
        Me.Panel1.Controls.Add(Me.Altura_Label)
        Me.Panel1.Controls.Add(Me.LarguraImagemCta_TextBox)
        Me.Panel1.Controls.Add(Me.AlturaImagemCta_TextBox)
        Me.Panel1.Controls.Add(Me.CorQuadroCta_Button)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'SolicFecharCta_Label
        '
        resources.ApplyResources(Me.SolicFecharCta_Label, "SolicFecharCta_Label")
        Me.SolicFecharCta_Label.Name = "SolicFecharCta_Label"
        '
        'AlertaCtaSemMov_Label
        '
        resources.ApplyResources(Me.AlertaCtaSemMov_Label, "AlertaCtaSemMov_Label")
        Me.AlertaCtaSemMov_Label.Name = "AlertaCtaSemMov_Label"
        '
        'CtaCupomImpr_Label
        '
        resources.ApplyResources(Me.CtaCupomImpr_Label, "CtaCupomImpr_Label")
        Me.CtaCupomImpr_Label.Name = "CtaCupomImpr_Label"
        '
        'CtaComCupom_Label
        '
        resources.ApplyResources(Me.CtaComCupom_Label, "CtaComCupom_Label")
        Me.CtaComCupom_Label.Name = "CtaComCupom_Label"
        '
        'CtaEmOper_Label
        '
        resources.ApplyResources(Me.CtaEmOper_Label, "CtaEmOper_Label")
        Me.CtaEmOper_Label.Name = "CtaEmOper_Label"
        '
        'CtaSemMov_Label
        '
        resources.ApplyResources(Me.CtaSemMov_Label, "CtaSemMov_Label")
        Me.CtaSemMov_Label.Name = "CtaSemMov_Label"
        '
        'CtaComMov_Label
        '
        resources.ApplyResources(Me.CtaComMov_Label, "CtaComMov_Label")
        Me.CtaComMov_Label.Name = "CtaComMov_Label"
        '
        'Largura_Label
        '
        resources.ApplyResources(Me.Largura_Label, "Largura_Label")
        Me.Largura_Label.Name = "Largura_Label"
        '
        'Altura_Label
        '
        resources.ApplyResources(Me.Altura_Label, "Altura_Label")
        Me.Altura_Label.Name = "Altura_Label"
        '
        'frmConfigQuadroCtas
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigQuadroCtas"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Aplicar_Button As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Largura_Label As System.Windows.Forms.Label
    Friend WithEvents Altura_Label As System.Windows.Forms.Label
    Friend WithEvents LarguraImagemCta_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents AlturaImagemCta_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents CorQuadroCta_Button As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CtaComMov_Label As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents CtaEmOper_Label As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents CtaSemMov_Label As System.Windows.Forms.Label
    Friend WithEvents CtaComCupom_Label As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents CtaCupomImpr_Label As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents SolicFecharCta_Label As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents AlertaCtaSemMov_Label As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
End Class
