''' <summary>
''' Starts comanda_socket_v3.exe from the application's own folder without waiting for it, or shows
''' a warning box naming the program when that file is missing.
''' </summary>
Public Class ComunicacaoSocket
    Public Shared Sub Show()
        On Error Resume Next
        Dim Programa As String = "comanda_socket_v3.exe"
        Dim Local As String = AddPath(My.Application.Info.DirectoryPath, Programa)

        If System.IO.File.Exists(Local) Then
            Dim pp As New Process()
            pp.StartInfo.FileName = Local
            pp.Start()
            ' Only the Process handle is released here; the started program keeps running.
            pp.Dispose()
        Else
            MessageBox.Show(String.Format("O Programa de Comunicação Android ({0}) não foi localizado!", Programa), _
                            "Socket Android", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        End Sub
End Class
