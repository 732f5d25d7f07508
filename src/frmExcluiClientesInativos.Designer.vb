<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExcluiClientesInativos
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataLimite_TextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Meses_TextBox = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Excluir_Button = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.DataLimite_TextBox)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Meses_TextBox)
        Me.Panel1.Location = New System.Drawing.Point(11, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(458, 218)
        Me.Panel1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Data Limite:"
        '
        'DataLimite_TextBox
        '
        Me.DataLimite_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DataLimite_TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataLimite_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.DataLimite_TextBox.Location = New System.Drawing.Point(18, 183)
        Me.DataLimite_TextBox.MaxLength = 10
        Me.DataLimite_TextBox.Name = "DataLimite_TextBox"
        Me.DataLimite_TextBox.ReadOnly = True
        Me.DataLimite_TextBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DataLimite_TextBox.Size = New System.Drawing.Size(135, 21)
        Me.DataLimite_TextBox.TabIndex = 1
        Me.DataLimite_TextBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DataLimite_TextBox, "Data limite conforme número de meses selecionados.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(67, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(323, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Quantidade de meses passados sem movimento excluir os clientes."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(14, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(426, 67)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Este processamento irá excluir os clientes inativos do cadastro conforme data do ú" & _
    "ltimo movimento, se for inferior a data apresentada abaixo."
        '
        'Meses_TextBox
        '
        Me.Meses_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Meses_TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Meses_TextBox.ForeColor = System.Drawing.Color.Maroon
        Me.Meses_TextBox.Location = New System.Drawing.Point(18, 137)
        Me.Meses_TextBox.MaxLength = 3
        Me.Meses_TextBox.Name = "Meses_TextBox"
        Me.Meses_TextBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Meses_TextBox.Size = New System.Drawing.Size(43, 21)
        Me.Meses_TextBox.TabIndex = 0
        Me.Meses_TextBox.Text = "18"
        Me.ToolTip1.SetToolTip(Me.Meses_TextBox, "Mínimo permitido 12 meses.")
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancelar_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Excluir_Button, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 235)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(482, 55)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'Cancelar_Button
        '
        Me.Cancelar_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancelar_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Cancelar_Button.ForeColor = System.Drawing.Color.Maroon
        Me.Cancelar_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Cancelar_Button.Location = New System.Drawing.Point(275, 9)
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.Cancelar_Button.Size = New System.Drawing.Size(97, 37)
        Me.Cancelar_Button.TabIndex = 5
        Me.Cancelar_Button.Text = "&Cancelar"
        '
        'Excluir_Button
        '
        Me.Excluir_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Excluir_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Excluir_Button.ForeColor = System.Drawing.Color.Green
        Me.Excluir_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Excluir_Button.Location = New System.Drawing.Point(107, 9)
        Me.Excluir_Button.Name = "Excluir_Button"
        Me.Excluir_Button.Size = New System.Drawing.Size(97, 37)
        Me.Excluir_Button.TabIndex = 4
        Me.Excluir_Button.Text = "&Excluir"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(15, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(426, 60)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Obs.: Limpe os lançamentos do conta corrente de clientes com saldo zero antes des" & _
    "te processamento, de modos a também excluir este clientes."
        '
        'frmExcluiClientesInativos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(482, 290)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExcluiClientesInativos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exclui Clientes Inativos"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Excluir_Button As System.Windows.Forms.Button
    Friend WithEvents Meses_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataLimite_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
