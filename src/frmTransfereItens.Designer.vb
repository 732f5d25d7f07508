<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransfereItens
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransfereItens))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.MoveDireita_Button = New System.Windows.Forms.Button()
        Me.MoveDireitaTodos_Button = New System.Windows.Forms.Button()
        Me.MoveEsquerda_Button = New System.Windows.Forms.Button()
        Me.MoveEsquerdaTodos_Button = New System.Windows.Forms.Button()
        Me.CodigoConta1_TextBox = New System.Windows.Forms.TextBox()
        Me.PesquisaConta2_Button = New System.Windows.Forms.Button()
        Me.PesquisaConta1_Button = New System.Windows.Forms.Button()
        Me.NomeConta2_Label = New System.Windows.Forms.Label()
        Me.NomeConta1_Label = New System.Windows.Forms.Label()
        Me.CodigoConta2_TextBox = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        'MoveDireita_Button
        '
        Me.MoveDireita_Button.AccessibleDescription = Nothing
        Me.MoveDireita_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.MoveDireita_Button, "MoveDireita_Button")
        Me.MoveDireita_Button.BackgroundImage = Nothing
        Me.MoveDireita_Button.ForeColor = System.Drawing.Color.Navy
        Me.MoveDireita_Button.Name = "MoveDireita_Button"
        Me.MoveDireita_Button.TabStop = False
        Me.ToolTip1.SetToolTip(Me.MoveDireita_Button, resources.GetString("MoveDireita_Button.ToolTip"))
        '
        'MoveDireitaTodos_Button
        '
        Me.MoveDireitaTodos_Button.AccessibleDescription = Nothing
        Me.MoveDireitaTodos_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.MoveDireitaTodos_Button, "MoveDireitaTodos_Button")
        Me.MoveDireitaTodos_Button.BackgroundImage = Nothing
        Me.MoveDireitaTodos_Button.ForeColor = System.Drawing.Color.Navy
        Me.MoveDireitaTodos_Button.Name = "MoveDireitaTodos_Button"
        Me.MoveDireitaTodos_Button.TabStop = False
        Me.ToolTip1.SetToolTip(Me.MoveDireitaTodos_Button, resources.GetString("MoveDireitaTodos_Button.ToolTip"))
        '
        'MoveEsquerda_Button
        '
        Me.MoveEsquerda_Button.AccessibleDescription = Nothing
        Me.MoveEsquerda_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.MoveEsquerda_Button, "MoveEsquerda_Button")
        Me.MoveEsquerda_Button.BackgroundImage = Nothing
        Me.MoveEsquerda_Button.ForeColor = System.Drawing.Color.Navy
        Me.MoveEsquerda_Button.Name = "MoveEsquerda_Button"
        Me.MoveEsquerda_Button.TabStop = False
        Me.ToolTip1.SetToolTip(Me.MoveEsquerda_Button, resources.GetString("MoveEsquerda_Button.ToolTip"))
        '
        'MoveEsquerdaTodos_Button
        '
        Me.MoveEsquerdaTodos_Button.AccessibleDescription = Nothing
        Me.MoveEsquerdaTodos_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.MoveEsquerdaTodos_Button, "MoveEsquerdaTodos_Button")
        Me.MoveEsquerdaTodos_Button.BackgroundImage = Nothing
        Me.MoveEsquerdaTodos_Button.ForeColor = System.Drawing.Color.Navy
        Me.MoveEsquerdaTodos_Button.Name = "MoveEsquerdaTodos_Button"
        Me.MoveEsquerdaTodos_Button.TabStop = False
        Me.ToolTip1.SetToolTip(Me.MoveEsquerdaTodos_Button, resources.GetString("MoveEsquerdaTodos_Button.ToolTip"))
        '
        'CodigoConta1_TextBox
        '
        Me.CodigoConta1_TextBox.AccessibleDescription = Nothing
        Me.CodigoConta1_TextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.CodigoConta1_TextBox, "CodigoConta1_TextBox")
        Me.CodigoConta1_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CodigoConta1_TextBox.BackgroundImage = Nothing
        Me.CodigoConta1_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodigoConta1_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.CodigoConta1_TextBox.Name = "CodigoConta1_TextBox"
        Me.CodigoConta1_TextBox.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.CodigoConta1_TextBox, resources.GetString("CodigoConta1_TextBox.ToolTip"))
        '
        'PesquisaConta2_Button
        '
        Me.PesquisaConta2_Button.AccessibleDescription = Nothing
        Me.PesquisaConta2_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.PesquisaConta2_Button, "PesquisaConta2_Button")
        Me.PesquisaConta2_Button.BackgroundImage = Nothing
        Me.PesquisaConta2_Button.Font = Nothing
        Me.PesquisaConta2_Button.Image = My.Resources.Resources.Pesquisa
        Me.PesquisaConta2_Button.Name = "PesquisaConta2_Button"
        Me.PesquisaConta2_Button.TabStop = False
        Me.PesquisaConta2_Button.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.PesquisaConta2_Button, resources.GetString("PesquisaConta2_Button.ToolTip"))
        Me.PesquisaConta2_Button.UseVisualStyleBackColor = True
        '
        'PesquisaConta1_Button
        '
        Me.PesquisaConta1_Button.AccessibleDescription = Nothing
        Me.PesquisaConta1_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.PesquisaConta1_Button, "PesquisaConta1_Button")
        Me.PesquisaConta1_Button.BackgroundImage = Nothing
        Me.PesquisaConta1_Button.Font = Nothing
        Me.PesquisaConta1_Button.Image = My.Resources.Resources.Pesquisa
        Me.PesquisaConta1_Button.Name = "PesquisaConta1_Button"
        Me.PesquisaConta1_Button.TabStop = False
        Me.PesquisaConta1_Button.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.PesquisaConta1_Button, resources.GetString("PesquisaConta1_Button.ToolTip"))
        Me.PesquisaConta1_Button.UseVisualStyleBackColor = True
        '
        'NomeConta2_Label
        '
        Me.NomeConta2_Label.AccessibleDescription = Nothing
        Me.NomeConta2_Label.AccessibleName = Nothing
        resources.ApplyResources(Me.NomeConta2_Label, "NomeConta2_Label")
        Me.NomeConta2_Label.BackColor = System.Drawing.SystemColors.Window
        Me.NomeConta2_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NomeConta2_Label.ForeColor = System.Drawing.Color.Maroon
        Me.NomeConta2_Label.Name = "NomeConta2_Label"
        Me.NomeConta2_Label.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.NomeConta2_Label, resources.GetString("NomeConta2_Label.ToolTip"))
        '
        'NomeConta1_Label
        '
        Me.NomeConta1_Label.AccessibleDescription = Nothing
        Me.NomeConta1_Label.AccessibleName = Nothing
        resources.ApplyResources(Me.NomeConta1_Label, "NomeConta1_Label")
        Me.NomeConta1_Label.BackColor = System.Drawing.SystemColors.Window
        Me.NomeConta1_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NomeConta1_Label.ForeColor = System.Drawing.Color.Maroon
        Me.NomeConta1_Label.Name = "NomeConta1_Label"
        Me.NomeConta1_Label.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.NomeConta1_Label, resources.GetString("NomeConta1_Label.ToolTip"))
        '
        'CodigoConta2_TextBox
        '
        Me.CodigoConta2_TextBox.AccessibleDescription = Nothing
        Me.CodigoConta2_TextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.CodigoConta2_TextBox, "CodigoConta2_TextBox")
        Me.CodigoConta2_TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CodigoConta2_TextBox.BackgroundImage = Nothing
        Me.CodigoConta2_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodigoConta2_TextBox.ForeColor = System.Drawing.Color.Navy
        Me.CodigoConta2_TextBox.Name = "CodigoConta2_TextBox"
        Me.CodigoConta2_TextBox.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.CodigoConta2_TextBox, resources.GetString("CodigoConta2_TextBox.ToolTip"))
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
        'ListView1
        '
        Me.ListView1.AccessibleDescription = Nothing
        Me.ListView1.AccessibleName = Nothing
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.AllowDrop = True
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListView1.BackgroundImage = Nothing
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Name = "ListView1"
        Me.ListView1.TabStop = False
        Me.ListView1.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.ListView1, resources.GetString("ListView1.ToolTip"))
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ListView2
        '
        Me.ListView2.AccessibleDescription = Nothing
        Me.ListView2.AccessibleName = Nothing
        resources.ApplyResources(Me.ListView2, "ListView2")
        Me.ListView2.AllowDrop = True
        Me.ListView2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListView2.BackgroundImage = Nothing
        Me.ListView2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.ListView2.FullRowSelect = True
        Me.ListView2.Name = "ListView2"
        Me.ListView2.TabStop = False
        Me.ListView2.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.ListView2, resources.GetString("ListView2.ToolTip"))
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.List
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AccessibleDescription = Nothing
        Me.TableLayoutPanel2.AccessibleName = Nothing
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.BackgroundImage = Nothing
        Me.TableLayoutPanel2.Controls.Add(Me.MoveEsquerdaTodos_Button, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.MoveEsquerda_Button, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.MoveDireitaTodos_Button, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.MoveDireita_Button, 0, 0)
        Me.TableLayoutPanel2.Font = Nothing
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.ToolTip1.SetToolTip(Me.TableLayoutPanel2, resources.GetString("TableLayoutPanel2.ToolTip"))
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CodigoConta1_TextBox)
        Me.Panel1.Controls.Add(Me.PesquisaConta2_Button)
        Me.Panel1.Controls.Add(Me.PesquisaConta1_Button)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.NomeConta2_Label)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.NomeConta1_Label)
        Me.Panel1.Controls.Add(Me.CodigoConta2_TextBox)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'frmTransfereItens
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = Nothing
        Me.Icon = Nothing
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransfereItens"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MoveEsquerda_Button As System.Windows.Forms.Button
    Friend WithEvents MoveDireitaTodos_Button As System.Windows.Forms.Button
    Friend WithEvents MoveDireita_Button As System.Windows.Forms.Button
    Friend WithEvents MoveEsquerdaTodos_Button As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CodigoConta1_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents PesquisaConta2_Button As System.Windows.Forms.Button
    Friend WithEvents PesquisaConta1_Button As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NomeConta2_Label As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NomeConta1_Label As System.Windows.Forms.Label
    Friend WithEvents CodigoConta2_TextBox As System.Windows.Forms.TextBox
End Class
