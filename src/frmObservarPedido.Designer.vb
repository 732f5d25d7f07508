<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmObservarPedido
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObservarPedido))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.ArranjarObs_Button = New System.Windows.Forms.Button()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Observacao_TextBox = New System.Windows.Forms.TextBox()
        Me.NomeProduto_Label = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Aceitar_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ArranjarObs_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 2, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Aceitar_Button
        '
        resources.ApplyResources(Me.Aceitar_Button, "Aceitar_Button")
        Me.Aceitar_Button.ForeColor = System.Drawing.Color.Green
        Me.Aceitar_Button.Name = "Aceitar_Button"
        Me.ToolTip1.SetToolTip(Me.Aceitar_Button, resources.GetString("Aceitar_Button.ToolTip"))
        '
        'ArranjarObs_Button
        '
        resources.ApplyResources(Me.ArranjarObs_Button, "ArranjarObs_Button")
        Me.ArranjarObs_Button.ForeColor = System.Drawing.Color.Navy
        Me.ArranjarObs_Button.Name = "ArranjarObs_Button"
        Me.ToolTip1.SetToolTip(Me.ArranjarObs_Button, resources.GetString("ArranjarObs_Button.ToolTip"))
        '
        'Cancelar_Button
        '
        resources.ApplyResources(Me.Cancelar_Button, "Cancelar_Button")
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.ToolTip1.SetToolTip(Me.Cancelar_Button, resources.GetString("Cancelar_Button.ToolTip"))
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Observacao_TextBox)
        Me.GroupBox1.Controls.Add(Me.NomeProduto_Label)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Observacao_TextBox
        '
        Me.Observacao_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Observacao_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Observacao_TextBox, "Observacao_TextBox")
        Me.Observacao_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.Observacao_TextBox.Name = "Observacao_TextBox"
        Me.Observacao_TextBox.Tag = My.Resources.F28_MSG_CONF_EXCL_PROD_SELEC
        Me.ToolTip1.SetToolTip(Me.Observacao_TextBox, resources.GetString("Observacao_TextBox.ToolTip"))
        '
        'NomeProduto_Label
        '
        Me.NomeProduto_Label.BackColor = System.Drawing.SystemColors.Window
        Me.NomeProduto_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.NomeProduto_Label, "NomeProduto_Label")
        Me.NomeProduto_Label.ForeColor = System.Drawing.Color.Maroon
        Me.NomeProduto_Label.Name = "NomeProduto_Label"
        Me.ToolTip1.SetToolTip(Me.NomeProduto_Label, resources.GetString("NomeProduto_Label.ToolTip"))
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ListView1)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Info
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.CheckBoxes = True
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ToolTip1.SetToolTip(Me.ListView1, resources.GetString("ListView1.ToolTip"))
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'frmObservarPedido
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmObservarPedido"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Friend WithEvents ArranjarObs_Button As System.Windows.Forms.Button
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NomeProduto_Label As System.Windows.Forms.Label
    Friend WithEvents Observacao_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
