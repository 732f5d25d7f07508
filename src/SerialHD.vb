Imports System.Runtime.InteropServices
Imports System.Text
''' <summary>
''' Número de série do volume (Windows, GetVolumeInformation). Unidade vazia = a unidade da pasta
''' atual. Onde a API não existe a chamada lança exceção e o chamador usa o seu valor padrão.
''' </summary>
Public Class SerialHD

    <DllImport("kernel32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function GetVolumeInformation(ByVal RootPathName As String, ByVal VolumeNameBuffer As StringBuilder, _
                                                 ByVal VolumeNameSize As Integer, ByRef VolumeSerialNumber As UInteger, _
                                                 ByRef MaximumComponentLength As UInteger, ByRef FileSystemFlags As UInteger, _
                                                 ByVal FileSystemNameBuffer As StringBuilder, ByVal nFileSystemNameSize As Integer) As Boolean
    End Function

    Public Shared Function DriveSerial(ByVal Unidade As String) As Long
        Dim serie, tamanho, flags As UInteger
        Dim raiz As String = Nothing
        If Unidade.Trim.Length > 0 Then raiz = Unidade.Trim.TrimEnd("\"c, ":"c) & ":\"
        If Not GetVolumeInformation(raiz, New StringBuilder(256), 256, serie, tamanho, flags, New StringBuilder(256), 256) Then
            Throw New ComponentModel.Win32Exception(Marshal.GetLastWin32Error())
        End If
        Return serie
    End Function

End Class
