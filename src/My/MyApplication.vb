Imports System.Windows.Forms
Imports System.Deployment.Application
Imports System.IO

Namespace My
    
    Partial Friend Class MyApplication

        '## Funcao usada para criar atalho da area de trabalho
        Private Shared Sub CreateShortCutDesktop( _
                            ByVal Company As String, _
                            ByVal ShortcutName As String)
            Try

                ' CurrentDeployment throws InvalidDeploymentException when the app is not network
                ' deployed, so this check must come first.
                If (ApplicationDeployment.IsNetworkDeployed) Then

                    ' IsFirstRun is true only on the first start after an install or update, so
                    ' the copy runs once per version.
                    If (ApplicationDeployment.CurrentDeployment.IsFirstRun) Then

                        ' ClickOnce shortcuts use the .appref-ms extension.
                        ShortcutName &= ".appref-ms"
                        CopyShortcut(Company, ShortcutName)

                    End If
                End If

            Catch ex As InvalidDeploymentException

                MessageBox.Show(My.Resources.A02_NAO_FOI_POSSIVEL_CRIAR_ATALHO, My.Resources.A03_TIT_ATALHO_APLICATIVO, MessageBoxButtons.OK)

            Catch ex As Exception

                MessageBox.Show(My.Resources.A03_MSG_ERROR_CRIAR_ATALHO, My.Resources.A03_TIT_ATALHO_APLICATIVO, MessageBoxButtons.OK)

            End Try

        End Sub

        '## Funcao que copia atalho do aplicativo para area de trabalho
        Private Shared Sub CopyShortcut( _
                           ByVal strManufacturer As String, _
                           ByVal strShortcutFile As String)


            Dim strCats As String = My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & strShortcutFile
            ' The Start menu shortcut sits in a folder named after the company.
            Dim strDest As String = My.Computer.FileSystem.SpecialDirectories.Programs & "\" & strManufacturer & "\" & strShortcutFile

            Try

                'checks if the shortcut exists
                If (File.Exists(strDest)) Then

                    'checks if the shortcut is already on the desktop
                    If (Not (File.Exists(strCats))) Then

                        ' Overwrite is off, so an existing desktop shortcut is never replaced.
                        File.Copy(strDest, strCats, False)
                    End If
                End If
            Catch ex As Exception

                ' Rethrown so CreateShortCutDesktop shows the error message.
                Throw ex

            End Try
        End Sub

        '## Metodo executado quando o aplicativo é iniciado
        Private Sub MyApplication_Startup(ByVal sender As Object, _
                                          ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) _
                                Handles Me.Startup

            'TASK 93 - Criação de atalho
            CreateShortCutDesktop("Empresa Exemplo", My.Resources.A01_SHORTCUT_DESKTOP)  'Cria atalho na área de trabalho

        End Sub

    End Class

End Namespace
