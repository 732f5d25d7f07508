<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUtilitarios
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilitarios))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ExcluirClientesInativos_Label = New System.Windows.Forms.Label()
        Me.ZerarEstoqueProdutos_Label = New System.Windows.Forms.Label()
        Me.EmiteCupomContaEncerrada_Label = New System.Windows.Forms.Label()
        Me.ExcluirLancamentoContaEncerrada_Label = New System.Windows.Forms.Label()
        Me.LimparLancamentosTesteDB_Label = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Sair_Button = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ExcluirClientesInativos_Label)
        Me.Panel1.Controls.Add(Me.ZerarEstoqueProdutos_Label)
        Me.Panel1.Controls.Add(Me.EmiteCupomContaEncerrada_Label)
        Me.Panel1.Controls.Add(Me.ExcluirLancamentoContaEncerrada_Label)
        Me.Panel1.Controls.Add(Me.LimparLancamentosTesteDB_Label)
        Me.Panel1.Name = "Panel1"
        '
        'ExcluirClientesInativos_Label
        '
        resources.ApplyResources(Me.ExcluirClientesInativos_Label, "ExcluirClientesInativos_Label")
        Me.ExcluirClientesInativos_Label.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExcluirClientesInativos_Label.ForeColor = System.Drawing.Color.Maroon
        Me.ExcluirClientesInativos_Label.Name = "ExcluirClientesInativos_Label"
        '
        'ZerarEstoqueProdutos_Label
        '
        resources.ApplyResources(Me.ZerarEstoqueProdutos_Label, "ZerarEstoqueProdutos_Label")
        Me.ZerarEstoqueProdutos_Label.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ZerarEstoqueProdutos_Label.ForeColor = System.Drawing.Color.Maroon
        Me.ZerarEstoqueProdutos_Label.Name = "ZerarEstoqueProdutos_Label"
        '
        'EmiteCupomContaEncerrada_Label
        '
        resources.ApplyResources(Me.EmiteCupomContaEncerrada_Label, "EmiteCupomContaEncerrada_Label")
        Me.EmiteCupomContaEncerrada_Label.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.EmiteCupomContaEncerrada_Label.ForeColor = System.Drawing.Color.Maroon
        Me.EmiteCupomContaEncerrada_Label.Name = "EmiteCupomContaEncerrada_Label"
        Me.ToolTip1.SetToolTip(Me.EmiteCupomContaEncerrada_Label, resources.GetString("EmiteCupomContaEncerrada_Label.ToolTip"))
        '
        'ExcluirLancamentoContaEncerrada_Label
        '
        resources.ApplyResources(Me.ExcluirLancamentoContaEncerrada_Label, "ExcluirLancamentoContaEncerrada_Label")
        Me.ExcluirLancamentoContaEncerrada_Label.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExcluirLancamentoContaEncerrada_Label.ForeColor = System.Drawing.Color.Maroon
        Me.ExcluirLancamentoContaEncerrada_Label.Name = "ExcluirLancamentoContaEncerrada_Label"
        Me.ToolTip1.SetToolTip(Me.ExcluirLancamentoContaEncerrada_Label, resources.GetString("ExcluirLancamentoContaEncerrada_Label.ToolTip"))
        '
        'LimparLancamentosTesteDB_Label
        '
        resources.ApplyResources(Me.LimparLancamentosTesteDB_Label, "LimparLancamentosTesteDB_Label")
        Me.LimparLancamentosTesteDB_Label.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LimparLancamentosTesteDB_Label.ForeColor = System.Drawing.Color.Maroon
        Me.LimparLancamentosTesteDB_Label.Name = "LimparLancamentosTesteDB_Label"
        Me.ToolTip1.SetToolTip(Me.LimparLancamentosTesteDB_Label, resources.GetString("LimparLancamentosTesteDB_Label.ToolTip"))
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Sair_Button
        '
        resources.ApplyResources(Me.Sair_Button, "Sair_Button")
        Me.Sair_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Sair_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Sair_Button.Name = "Sair_Button"
        '
        'frmUtilitarios
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Sair_Button)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUtilitarios"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LimparLancamentosTesteDB_Label As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ExcluirLancamentoContaEncerrada_Label As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Sair_Button As Button
    Friend WithEvents EmiteCupomContaEncerrada_Label As Label
    Friend WithEvents ExcluirClientesInativos_Label As Label
    Friend WithEvents ZerarEstoqueProdutos_Label As Label
End Class
