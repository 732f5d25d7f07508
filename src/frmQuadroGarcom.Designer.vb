<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuadroGarcom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuadroGarcom))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.FotoGarcons_ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.AccessibleDescription = Nothing
        Me.ListView1.AccessibleName = Nothing
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.BackgroundImage = Nothing
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Font = Nothing
        Me.ListView1.LargeImageList = Me.FotoGarcons_ImageList
        Me.ListView1.Name = "ListView1"
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'FotoGarcons_ImageList
        '
        Me.FotoGarcons_ImageList.ImageStream = CType(resources.GetObject("FotoGarcons_ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.FotoGarcons_ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.FotoGarcons_ImageList.Images.SetKeyName(0, "generico_m1.png")
        Me.FotoGarcons_ImageList.Images.SetKeyName(1, "generico_f1.png")
        Me.FotoGarcons_ImageList.Images.SetKeyName(2, "generico_m2.png")
        Me.FotoGarcons_ImageList.Images.SetKeyName(3, "generico_f2.png")
        Me.FotoGarcons_ImageList.Images.SetKeyName(4, "foto_garcom.png")
        '
        'frmQuadroGarcom
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.ListView1)
        Me.Font = Nothing
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuadroGarcom"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents FotoGarcons_ImageList As System.Windows.Forms.ImageList
End Class
