' Stand-in for PedidosMonitor.exe, the kitchen-monitor program that shows the orders Comanda writes to Pedidos.MDB
' (Interface Android > Pedidos no monitor, src/PedidosMonitor.vb, which first copies Pedidos.mdb, Pedidos.INI,
' Pedidos.wav and a newer PedidosMonitor.exe into the orders folder). It shows no orders: it only appends a line
' with its arguments to PedidosMonitor.log beside itself, to show that it was started.
Imports System.IO

Module PedidosMonitor

    Sub Main(ByVal args() As String)
        Dim linha As String = String.Format("{0:yyyy-MM-dd HH:mm:ss} PedidosMonitor.exe iniciado; argumentos: [{1}]", Now, String.Join("] [", args))
        Console.WriteLine(linha)
        File.AppendAllText(Path.Combine(Pasta(), "PedidosMonitor.log"), linha & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' This program's folder. Comanda starts it by a "\"-joined path: off Windows the backslash stays in the path
    ''' Mono gives, so it is turned into the system's separator first.
    ''' </summary>
    Function Pasta() As String
        Return Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location.Replace("\"c, Path.DirectorySeparatorChar))
    End Function

End Module
