' Stand-in for three outside programs that Comanda starts, built from this one file under each program's name by
' ../Calc, ../PedidosMonitor and ../comanda_socket_v3:
' - Calc.EXE, the Windows calculator of the toolbar button (src/Calculadora.vb), looked for in the Windows system
'   folder, else in %SystemRoot%; off Windows the system folder is empty: set SystemRoot to the folder that holds
'   this stand-in (built beside Comanda.exe);
' - PedidosMonitor.exe, the kitchen monitor that shows the orders Comanda writes to Pedidos.MDB (Interface Android >
'   Pedidos no monitor, src/PedidosMonitor.vb, which first copies Pedidos.mdb, Pedidos.INI, Pedidos.wav and a newer
'   PedidosMonitor.exe into the orders folder); it shows no orders;
' - comanda_socket_v3.exe, the program that links Comanda to the waiters' Android devices over TCP (Interface
'   Android > Comunicação Android, src/ComunicacaoSocket.vb; port from Interface Android > Porta); it opens no socket.
' Each only appends a line with its arguments to <its name>.log beside itself, to show that it was started.
Imports System.IO

Module ProgramaIniciado

    Sub Main(ByVal args() As String)
        Dim programa As String = Reflection.Assembly.GetEntryAssembly.Location.Replace("\"c, Path.DirectorySeparatorChar)
        Dim linha As String = String.Format("{0:yyyy-MM-dd HH:mm:ss} {1} iniciado; argumentos: [{2}]", Now, Path.GetFileName(programa), String.Join("] [", args))
        Console.WriteLine(linha)
        ' Comanda starts it by a "\"-joined path: off Windows the backslash stays in the path Mono gives, so it was
        ' turned into the system's separator above.
        File.AppendAllText(Path.ChangeExtension(programa, ".log"), linha & Environment.NewLine)
    End Sub

End Module
