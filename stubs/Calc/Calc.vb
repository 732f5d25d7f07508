' Stand-in for Calc.EXE, the Windows calculator that Comanda's toolbar button starts (src/Calculadora.vb) from
' the Windows system folder, else from %SystemRoot%. Off Windows the system folder is empty: set SystemRoot to the
' folder that holds this stand-in (built beside Comanda.exe). It only appends a line with its arguments to
' Calc.log beside itself, to show that it was started.
Imports System.IO

Module Calc

    Sub Main(ByVal args() As String)
        Dim linha As String = String.Format("{0:yyyy-MM-dd HH:mm:ss} Calc.EXE iniciado; argumentos: [{1}]", Now, String.Join("] [", args))
        Console.WriteLine(linha)
        File.AppendAllText(Path.Combine(Pasta(), "Calc.log"), linha & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' This program's folder. Comanda starts it by a "\"-joined path: off Windows the backslash stays in the path
    ''' Mono gives, so it is turned into the system's separator first.
    ''' </summary>
    Function Pasta() As String
        Return Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location.Replace("\"c, Path.DirectorySeparatorChar))
    End Function

End Module
