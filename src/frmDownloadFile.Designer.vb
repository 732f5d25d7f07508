<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownloadFile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownloadFile))
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Path_Label = New System.Windows.Forms.Label()
        Me.URL_Label = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(11, 124)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(602, 23)
        Me.ProgressBar1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Path_Label)
        Me.Panel1.Controls.Add(Me.URL_Label)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(626, 172)
        Me.Panel1.TabIndex = 1
        '
        'Path_Label
        '
        Me.Path_Label.BackColor = System.Drawing.SystemColors.Info
        Me.Path_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Path_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Path_Label.ForeColor = System.Drawing.Color.Blue
        Me.Path_Label.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Path_Label.Location = New System.Drawing.Point(11, 71)
        Me.Path_Label.Name = "Path_Label"
        Me.Path_Label.Size = New System.Drawing.Size(602, 26)
        Me.Path_Label.TabIndex = 2
        Me.Path_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'URL_Label
        '
        Me.URL_Label.BackColor = System.Drawing.SystemColors.Info
        Me.URL_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URL_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URL_Label.ForeColor = System.Drawing.Color.Blue
        Me.URL_Label.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.URL_Label.Location = New System.Drawing.Point(11, 23)
        Me.URL_Label.Name = "URL_Label"
        Me.URL_Label.Size = New System.Drawing.Size(602, 26)
        Me.URL_Label.TabIndex = 1
        Me.URL_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDownloadFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 172)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDownloadFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download de arquivo"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Path_Label As System.Windows.Forms.Label
    Friend WithEvents URL_Label As System.Windows.Forms.Label
End Class
