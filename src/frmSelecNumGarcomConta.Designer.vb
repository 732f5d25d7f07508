<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelecNumGarcomConta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelecNumGarcomConta))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Enter_Button = New System.Windows.Forms.Label()
        Me.CodigoConta_Label = New System.Windows.Forms.Label()
        Me.Button0 = New System.Windows.Forms.Label()
        Me.CodigoConta_TextBox = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Label()
        Me.CodigoGarcom_Label = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Label()
        Me.CodigoGarcom_TextBox = New System.Windows.Forms.TextBox()
        Me.Clear_Button = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Label()
        Me.BackSpace_Button = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Enter_Button)
        Me.Panel1.Controls.Add(Me.CodigoConta_Label)
        Me.Panel1.Controls.Add(Me.Button0)
        Me.Panel1.Controls.Add(Me.CodigoConta_TextBox)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.CodigoGarcom_Label)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.CodigoGarcom_TextBox)
        Me.Panel1.Controls.Add(Me.Clear_Button)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.BackSpace_Button)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Enter_Button
        '
        Me.Enter_Button.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Enter_Button.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Enter_Button, "Enter_Button")
        Me.Enter_Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Enter_Button.Name = "Enter_Button"
        Me.ToolTip1.SetToolTip(Me.Enter_Button, resources.GetString("Enter_Button.ToolTip"))
        '
        'CodigoConta_Label
        '
        resources.ApplyResources(Me.CodigoConta_Label, "CodigoConta_Label")
        Me.CodigoConta_Label.Name = "CodigoConta_Label"
        Me.CodigoConta_Label.Tag = ""
        '
        'Button0
        '
        Me.Button0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button0, "Button0")
        Me.Button0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button0.Name = "Button0"
        Me.Button0.Tag = "0"
        '
        'CodigoConta_TextBox
        '
        Me.CodigoConta_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.CodigoConta_TextBox, "CodigoConta_TextBox")
        Me.CodigoConta_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.CodigoConta_TextBox.Name = "CodigoConta_TextBox"
        Me.ToolTip1.SetToolTip(Me.CodigoConta_TextBox, resources.GetString("CodigoConta_TextBox.ToolTip"))
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button9.Name = "Button9"
        Me.Button9.Tag = "9"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button8.Name = "Button8"
        Me.Button8.Tag = "8"
        '
        'CodigoGarcom_Label
        '
        resources.ApplyResources(Me.CodigoGarcom_Label, "CodigoGarcom_Label")
        Me.CodigoGarcom_Label.Name = "CodigoGarcom_Label"
        Me.CodigoGarcom_Label.Tag = ""
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button7.Name = "Button7"
        Me.Button7.Tag = "7"
        '
        'CodigoGarcom_TextBox
        '
        Me.CodigoGarcom_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.CodigoGarcom_TextBox, "CodigoGarcom_TextBox")
        Me.CodigoGarcom_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.CodigoGarcom_TextBox.Name = "CodigoGarcom_TextBox"
        Me.ToolTip1.SetToolTip(Me.CodigoGarcom_TextBox, resources.GetString("CodigoGarcom_TextBox.ToolTip"))
        '
        'Clear_Button
        '
        Me.Clear_Button.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Clear_Button.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Clear_Button, "Clear_Button")
        Me.Clear_Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Clear_Button.Name = "Clear_Button"
        Me.ToolTip1.SetToolTip(Me.Clear_Button, resources.GetString("Clear_Button.ToolTip"))
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Name = "Button1"
        Me.Button1.Tag = "1"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button6.Name = "Button6"
        Me.Button6.Tag = "6"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Name = "Button2"
        Me.Button2.Tag = "2"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Name = "Button5"
        Me.Button5.Tag = "5"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Name = "Button3"
        Me.Button3.Tag = "3"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button4.Name = "Button4"
        Me.Button4.Tag = "4"
        '
        'BackSpace_Button
        '
        Me.BackSpace_Button.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackSpace_Button.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.BackSpace_Button, "BackSpace_Button")
        Me.BackSpace_Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackSpace_Button.Name = "BackSpace_Button"
        Me.ToolTip1.SetToolTip(Me.BackSpace_Button, resources.GetString("BackSpace_Button.ToolTip"))
        '
        'frmSelecNumGarcomConta
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelecNumGarcomConta"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CodigoGarcom_Label As System.Windows.Forms.Label
    Friend WithEvents CodigoGarcom_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodigoConta_Label As System.Windows.Forms.Label
    Friend WithEvents CodigoConta_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Enter_Button As System.Windows.Forms.Label
    Friend WithEvents Button0 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Label
    Friend WithEvents Clear_Button As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Label
    Friend WithEvents BackSpace_Button As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Label
End Class
