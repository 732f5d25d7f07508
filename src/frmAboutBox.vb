''' <summary>
''' Janela "Sobre": título, versão, direitos e descrição do aplicativo.
''' </summary>
Public Class frmAboutBox

    Private Sub frmAboutBox_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        With My.Application.Info
            ' The caption and Version_Label keep their designer text as a prefix, with the
            ' assembly title and version appended after a space.
            Me.Text = String.Format("{0} {1}", Me.Text, .Title)
            ProductName_Label.Text = .ProductName
            Version_Label.Text = String.Format("{0} {1}", Version_Label.Text, .Version)
            Copyright_Label.Text = .Copyright
            CompanyName_Label.Text = .CompanyName
            Description_TextBox.Text = .Description
        End With
        LogoPictureBox.Image = MDIParent1.Icon.ToBitmap
    End Sub

End Class
