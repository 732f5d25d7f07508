Partial Public NotInheritable Class frmSplashScreen

    ''' <summary>
    ''' Falls back to the assembly file name when the project defines no Title.
    ''' </summary>
    Private Sub frmSplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Define o título da aplicação.
        If My.Application.Info.Title <> String.Empty Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' Caso não tenha um Título definido no Projeto de Aplicação use o nome do assembly.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Mostra a versão do assembly.
        Version.Text = System.String.Format(My.Resources.F05_TIT_VERSAO + " {0}.{1}.{2}.{3}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)

        ' Define as informações de Copyright.
        Copyright.Text = My.Application.Info.Copyright

    End Sub

    Private Sub frmSplashScreen_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes as soon as the splash closes, so its background image and controls are
        ' released.
        Me.Dispose()
    End Sub

End Class
