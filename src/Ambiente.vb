' Static wrappers over System.Environment and related calls that return the user, machine, OS
' version, folders and drive. PastaWindows and DriveWindows read environment variables. They fall
' back to fixed defaults only when the read throws.
Imports System.Environment
Public Class Ambiente

    Public Shared Function UsuarioLogado() As String
        Dim sretorno As String = String.Empty
        Try
            ' Any failure reading the user name yields an empty string.
            sretorno = UserName.ToString
        Catch ex As Exception
        End Try
        Return sretorno
    End Function

    Public Shared Function NomeComputador() As String
        ' Machine name, working folder and system folder are returned trimmed; the special folders
        ' below are returned as given.
        Return MachineName.ToString.Trim
    End Function

    Public Shared Function VersaoSistemaOperacional() As OperatingSystem
        Return OSVersion
    End Function

    Public Shared Function DiretorioTrabalho() As String
        Return CurrentDirectory.ToString.Trim
    End Function

    Public Shared Function GetExecuntingAssembly() As String
        Return Reflection.Assembly.GetExecutingAssembly.Location
    End Function

    Public Shared Function PastaWindowsSystem() As String
        Return SystemDirectory.ToString.Trim
    End Function

    Public Shared Function PastaArquivoProgramas() As String
        Dim sRet As String = System.Environment.GetFolderPath(SpecialFolder.ProgramFiles)
        Return sRet.Trim
    End Function

    Public Shared Function PastaWindows() As String
        Dim sdefault As String = "C:\Windows"
        Dim sRes As String

        Try
            sRes = Environ("SystemRoot").Trim
        Catch ex As Exception
            sRes = sdefault
        End Try

        Return sRes
    End Function

    Public Shared Function PastaMeuComputador() As String
        Dim sRet As String = GetFolderPath(SpecialFolder.MyComputer)
        Return sRet
    End Function

    Public Shared Function PastaMeusDocumentos() As String
        Dim sRet As String = GetFolderPath(SpecialFolder.MyDocuments)
        Return sRet
    End Function

    Public Shared Function DriveWindows(Optional ByVal AddContraBarra As Boolean = False) As String
        Dim sdefault As String = "C:"
        Dim sRes As String

        Try
            sRes = Environ("SystemDrive").Trim
        Catch ex As Exception
            sRes = sdefault
        End Try

        ' With AddContraBarra the drive ends in a backslash, e.g. "C:" becomes "C:\".
        If AddContraBarra Then
            sRes &= "\"
        End If
        Return sRes
    End Function

End Class
