<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelecFiltroGrupoLocal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelecFiltroGrupoLocal))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Local_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Grupo_ComboBox = New System.Windows.Forms.ComboBox()
        Me.SelecionarLocal_CheckBox = New System.Windows.Forms.CheckBox()
        Me.SelecionarGrupo_CheckBox = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Aceitar_Button = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Local_ComboBox)
        Me.Panel1.Controls.Add(Me.Grupo_ComboBox)
        Me.Panel1.Controls.Add(Me.SelecionarLocal_CheckBox)
        Me.Panel1.Controls.Add(Me.SelecionarGrupo_CheckBox)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        '
        'Local_ComboBox
        '
        Me.Local_ComboBox.AccessibleDescription = Nothing
        Me.Local_ComboBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Local_ComboBox, "Local_ComboBox")
        Me.Local_ComboBox.BackgroundImage = Nothing
        Me.Local_ComboBox.DisplayMember = "Nome"
        Me.Local_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Local_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.Local_ComboBox.FormattingEnabled = True
        Me.Local_ComboBox.Name = "Local_ComboBox"
        Me.Local_ComboBox.ValueMember = "Id_Local"
        '
        'Grupo_ComboBox
        '
        Me.Grupo_ComboBox.AccessibleDescription = Nothing
        Me.Grupo_ComboBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Grupo_ComboBox, "Grupo_ComboBox")
        Me.Grupo_ComboBox.BackgroundImage = Nothing
        Me.Grupo_ComboBox.DisplayMember = "Grupo"
        Me.Grupo_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Grupo_ComboBox.ForeColor = System.Drawing.Color.Maroon
        Me.Grupo_ComboBox.FormattingEnabled = True
        Me.Grupo_ComboBox.Name = "Grupo_ComboBox"
        Me.Grupo_ComboBox.ValueMember = "Id_Grupo"
        '
        'SelecionarLocal_CheckBox
        '
        Me.SelecionarLocal_CheckBox.AccessibleDescription = Nothing
        Me.SelecionarLocal_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.SelecionarLocal_CheckBox, "SelecionarLocal_CheckBox")
        Me.SelecionarLocal_CheckBox.BackgroundImage = Nothing
        Me.SelecionarLocal_CheckBox.Font = Nothing
        Me.SelecionarLocal_CheckBox.Name = "SelecionarLocal_CheckBox"
        Me.SelecionarLocal_CheckBox.UseVisualStyleBackColor = True
        '
        'SelecionarGrupo_CheckBox
        '
        Me.SelecionarGrupo_CheckBox.AccessibleDescription = Nothing
        Me.SelecionarGrupo_CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.SelecionarGrupo_CheckBox, "SelecionarGrupo_CheckBox")
        Me.SelecionarGrupo_CheckBox.BackgroundImage = Nothing
        Me.SelecionarGrupo_CheckBox.Checked = True
        Me.SelecionarGrupo_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SelecionarGrupo_CheckBox.Font = Nothing
        Me.SelecionarGrupo_CheckBox.Name = "SelecionarGrupo_CheckBox"
        Me.SelecionarGrupo_CheckBox.UseVisualStyleBackColor = True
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
        '
        'Aceitar_Button
        '
        Me.Aceitar_Button.AccessibleDescription = Nothing
        Me.Aceitar_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Aceitar_Button, "Aceitar_Button")
        Me.Aceitar_Button.BackgroundImage = Nothing
        Me.Aceitar_Button.ForeColor = System.Drawing.Color.Green
        Me.Aceitar_Button.Name = "Aceitar_Button"
        '
        'frmSelecFiltroGrupoLocal
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelecFiltroGrupoLocal"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents Aceitar_Button As System.Windows.Forms.Button
    Friend WithEvents SelecionarLocal_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SelecionarGrupo_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Grupo_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Local_ComboBox As System.Windows.Forms.ComboBox
End Class
