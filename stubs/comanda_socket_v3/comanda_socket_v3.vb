' Stand-in for comanda_socket_v3.exe, the outside program that links Comanda to the waiters' Android devices over
' TCP (Interface Android > Comunicação Android, src/ComunicacaoSocket.vb; port from Interface Android > Porta).
' It opens no socket: it only appends a line with its arguments to comanda_socket_v3.log beside itself, to show
' that it was started.
Imports System.IO

Module comanda_socket_v3

    Sub Main(ByVal args() As String)
        Dim linha As String = String.Format("{0:yyyy-MM-dd HH:mm:ss} comanda_socket_v3.exe iniciado; argumentos: [{1}]", Now, String.Join("] [", args))
        Console.WriteLine(linha)
        File.AppendAllText(Path.Combine(Pasta(), "comanda_socket_v3.log"), linha & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' This program's folder. Comanda starts it by a "\"-joined path: off Windows the backslash stays in the path
    ''' Mono gives, so it is turned into the system's separator first.
    ''' </summary>
    Function Pasta() As String
        Return Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location.Replace("\"c, Path.DirectorySeparatorChar))
    End Function

End Module
