<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMigraVersao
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMigraVersao))
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.Aviso_label = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.DBImportar_TextBox = New System.Windows.Forms.TextBox()
    Me.ImportarLancamentos_CheckBox = New System.Windows.Forms.CheckBox()
    Me.LocalizaDB_Button = New System.Windows.Forms.Button()
    Me.Descricao_Label = New System.Windows.Forms.Label()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.Cancelar_Button = New System.Windows.Forms.Button()
    Me.Aceitar_Button = New System.Windows.Forms.Button()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.Indicador_label = New System.Windows.Forms.Label()
    Me.Panel1.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel1.Controls.Add(Me.Indicador_label)
    Me.Panel1.Controls.Add(Me.Aviso_label)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Controls.Add(Me.DBImportar_TextBox)
    Me.Panel1.Controls.Add(Me.ImportarLancamentos_CheckBox)
    Me.Panel1.Controls.Add(Me.LocalizaDB_Button)
    Me.Panel1.Controls.Add(Me.Descricao_Label)
    resources.ApplyResources(Me.Panel1, "Panel1")
    Me.Panel1.Name = "Panel1"
    '
    'Aviso_label
    '
    resources.ApplyResources(Me.Aviso_label, "Aviso_label")
    Me.Aviso_label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.Aviso_label.Name = "Aviso_label"
    '
    'Label1
    '
    resources.ApplyResources(Me.Label1, "Label1")
    Me.Label1.ForeColor = System.Drawing.Color.Red
    Me.Label1.Name = "Label1"
    '
    'DBImportar_TextBox
    '
    Me.DBImportar_TextBox.AcceptsReturn = True
    Me.DBImportar_TextBox.BackColor = System.Drawing.SystemColors.Window
    Me.DBImportar_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.DBImportar_TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
    resources.ApplyResources(Me.DBImportar_TextBox, "DBImportar_TextBox")
    Me.DBImportar_TextBox.ForeColor = System.Drawing.Color.Navy
    Me.DBImportar_TextBox.Name = "DBImportar_TextBox"
    Me.ToolTip1.SetToolTip(Me.DBImportar_TextBox, resources.GetString("DBImportar_TextBox.ToolTip"))
    '
    'ImportarLancamentos_CheckBox
    '
    Me.ImportarLancamentos_CheckBox.Checked = True
    Me.ImportarLancamentos_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
    resources.ApplyResources(Me.ImportarLancamentos_CheckBox, "ImportarLancamentos_CheckBox")
    Me.ImportarLancamentos_CheckBox.Name = "ImportarLancamentos_CheckBox"
    Me.ToolTip1.SetToolTip(Me.ImportarLancamentos_CheckBox, resources.GetString("ImportarLancamentos_CheckBox.ToolTip"))
    Me.ImportarLancamentos_CheckBox.UseVisualStyleBackColor = True
    '
    'LocalizaDB_Button
    '
    Me.LocalizaDB_Button.BackColor = System.Drawing.SystemColors.Control
    Me.LocalizaDB_Button.Cursor = System.Windows.Forms.Cursors.Default
    Me.LocalizaDB_Button.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LocalizaDB_Button.Image = Global.Comanda.My.Resources.Resources.SelecionaPasta
    resources.ApplyResources(Me.LocalizaDB_Button, "LocalizaDB_Button")
    Me.LocalizaDB_Button.Name = "LocalizaDB_Button"
    Me.LocalizaDB_Button.TabStop = False
    Me.ToolTip1.SetToolTip(Me.LocalizaDB_Button, resources.GetString("LocalizaDB_Button.ToolTip"))
    Me.LocalizaDB_Button.UseVisualStyleBackColor = False
    '
    'Descricao_Label
    '
    Me.Descricao_Label.BackColor = System.Drawing.SystemColors.Window
    Me.Descricao_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    resources.ApplyResources(Me.Descricao_Label, "Descricao_Label")
    Me.Descricao_Label.ForeColor = System.Drawing.Color.Maroon
    Me.Descricao_Label.Name = "Descricao_Label"
    '
    'TableLayoutPanel1
    '
    resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
    Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 2, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.Aceitar_Button, 1, 0)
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
    'Aceitar_Button
    '
    resources.ApplyResources(Me.Aceitar_Button, "Aceitar_Button")
    Me.Aceitar_Button.ForeColor = System.Drawing.Color.Navy
    Me.Aceitar_Button.Name = "Aceitar_Button"
    Me.ToolTip1.SetToolTip(Me.Aceitar_Button, resources.GetString("Aceitar_Button.ToolTip"))
    '
    'Indicador_label
    '
    resources.ApplyResources(Me.Indicador_label, "Indicador_label")
    Me.Indicador_label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.Indicador_label.Name = "Indicador_label"
    '
    'frmMigraVersao
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Controls.Add(Me.Panel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmMigraVersao"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
  Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents Descricao_Label As System.Windows.Forms.Label
  Friend WithEvents ImportarLancamentos_CheckBox As System.Windows.Forms.CheckBox
  Public WithEvents DBImportar_TextBox As System.Windows.Forms.TextBox
  Public WithEvents LocalizaDB_Button As System.Windows.Forms.Button
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Aviso_label As System.Windows.Forms.Label
  Friend WithEvents Indicador_label As System.Windows.Forms.Label
End Class
