' Stand-in for PrintCupom.exe, the outside helper through which Comanda prints in its old (VB 6.0) print mode
' (src/PrintVB6.vb, Parametros.PrintModoVB6). Instead of printing, it appends what it is given to PrintCupom.txt
' beside itself: a heading with the printer, font and size, then the text. Comanda joins the fields with "|Ø|".
' Off Windows, Mono splits the command line at white space (quotes removed) before this program sees it, so the
' text arrives with its line breaks and runs of spaces turned into single spaces.
Imports System.IO

Module PrintCupom

    Sub Main(ByVal args() As String)
        Dim separador As String = "|" & ChrW(216) & "|"
        Dim campos() As String = String.Join(" ", args).Split(New String() {separador}, StringSplitOptions.None)
        Dim Campo = Function(i As Integer) If(i < campos.Length, campos(i).Trim, "")
        Dim arquivo As String = Path.Combine(Pasta(), "PrintCupom.txt")
        File.AppendAllText(arquivo, String.Format("--- {0:yyyy-MM-dd HH:mm:ss} impressora: {1}; fonte: {2} {3}{4}{5}{4}",
                                                  Now, Campo(2), Campo(3), Campo(4), Environment.NewLine, Campo(1)))
    End Sub

    ''' <summary>
    ''' This program's folder. Comanda starts it by a "\"-joined path: off Windows the backslash stays in the path
    ''' Mono gives, so it is turned into the system's separator first.
    ''' </summary>
    Function Pasta() As String
        Return Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location.Replace("\"c, Path.DirectorySeparatorChar))
    End Function

End Module
