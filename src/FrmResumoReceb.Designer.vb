<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResumoReceb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResumoReceb))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ImprimirResumo_Button = New System.Windows.Forms.Button()
        Me.CancelarEncerramento_Button = New System.Windows.Forms.Button()
        Me.EncerrarSemImprimir_Button = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Info
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.ImprimirResumo_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CancelarEncerramento_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EncerrarSemImprimir_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'ImprimirResumo_Button
        '
        resources.ApplyResources(Me.ImprimirResumo_Button, "ImprimirResumo_Button")
        Me.ImprimirResumo_Button.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.ImprimirResumo_Button.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ImprimirResumo_Button.Name = "ImprimirResumo_Button"
        Me.ToolTip1.SetToolTip(Me.ImprimirResumo_Button, resources.GetString("ImprimirResumo_Button.ToolTip"))
        '
        'CancelarEncerramento_Button
        '
        resources.ApplyResources(Me.CancelarEncerramento_Button, "CancelarEncerramento_Button")
        Me.CancelarEncerramento_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelarEncerramento_Button.ForeColor = System.Drawing.Color.Maroon
        Me.CancelarEncerramento_Button.Name = "CancelarEncerramento_Button"
        Me.ToolTip1.SetToolTip(Me.CancelarEncerramento_Button, resources.GetString("CancelarEncerramento_Button.ToolTip"))
        '
        'EncerrarSemImprimir_Button
        '
        resources.ApplyResources(Me.EncerrarSemImprimir_Button, "EncerrarSemImprimir_Button")
        Me.EncerrarSemImprimir_Button.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.EncerrarSemImprimir_Button.ForeColor = System.Drawing.Color.Navy
        Me.EncerrarSemImprimir_Button.Name = "EncerrarSemImprimir_Button"
        Me.ToolTip1.SetToolTip(Me.EncerrarSemImprimir_Button, resources.GetString("EncerrarSemImprimir_Button.ToolTip"))
        '
        'frmResumoReceb
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.ListBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmResumoReceb"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ImprimirResumo_Button As System.Windows.Forms.Button
    Friend WithEvents CancelarEncerramento_Button As System.Windows.Forms.Button
    Friend WithEvents EncerrarSemImprimir_Button As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
