Option Explicit On

''' <summary>
''' Holds one shared function that turns its parameters into settings on a new PrintDoc object and
''' then prints the given text with it.
''' </summary>
Public Class Imprime

    ''' <summary>
    ''' FonteEstilo 0 is FontStyle.Regular and UnidadeGrafica 3 is GraphicsUnit.Point, so by default
    ''' the size of 8 means 8 points. Returns the result of PrintDoc.PrintDocument.
    ''' </summary>
    Public Shared Function PrintDocumento(ByVal Texto As String,
                                ByVal PrinterName As String,
                                Optional ByVal Fonte As String = "Courier New",
                                Optional ByVal TamanhoFonte As Integer = 8,
                                Optional ByVal NomePapel As String = "",
                                Optional ByVal MargemSuperior As Integer = 0,
                                Optional ByVal MargemEsquerda As Integer = 0,
                                Optional ByVal LarguraPapel As Integer = 0,
                                Optional ByVal AlturaPapel As Integer = 0,
                                Optional ByVal MargemInferior As Integer = 0,
                                Optional ByVal ModoImpressao As Boolean = False,
                                Optional ByVal FonteEstilo As Integer = 0,
                                Optional ByVal UnidadeGrafica As Integer = 3) As Boolean

        ' This starting True is replaced by the result of PrintDocument before the function
        ' returns.
        Dim Retorna As Boolean = True

        'colocar os valores corretos das margens e largura
        MargemSuperior *= 3.937F
        ' Each value is multiplied as Single and rounded back to Integer. 10 becomes 39.37, stored
        ' as 39, and 0 stays 0.
        MargemEsquerda *= 3.937F
        ' The converted width, height and bottom margin are zero by default and are handed to
        ' PrintDoc unchanged below.
        LarguraPapel *= 3.937F
        AlturaPapel *= 3.937F
        MargemInferior *= 3.937F

        Dim FonteEstiloLocal As System.Drawing.FontStyle
        Dim UnidadeGraficaLocal As System.Drawing.GraphicsUnit

        Dim PrintDoc As PrintDoc = New PrintDoc
        Dim Impressora As String
        Impressora = PrinterName
        PrintDoc.PrinterName = Impressora
        ' CType does not range-check the enum. FontStyle is a flags enum, so FonteEstilo 3 gives
        ' Bold Or Italic.
        FonteEstiloLocal = CType(FonteEstilo, System.Drawing.FontStyle)
        UnidadeGraficaLocal = CType(UnidadeGrafica, System.Drawing.GraphicsUnit)
        ' The integer size is widened to Single for the Font constructor. The constructor throws
        ' for a size of zero or less, so nothing is printed in that case.
        PrintDoc.PrinterFont = New System.Drawing.Font(Fonte, TamanhoFonte, FonteEstiloLocal, UnidadeGraficaLocal)
        PrintDoc.PaperName = NomePapel
        PrintDoc.PaperTop = MargemSuperior
        PrintDoc.PaperLeft = MargemEsquerda
        PrintDoc.PaperWidth = LarguraPapel
        PrintDoc.PaperHeight = AlturaPapel
        PrintDoc.PaperBottom = MargemInferior
        PrintDoc.ModoImpressao = ModoImpressao
        PrintDoc.TextToPrint = Texto
        ' Every setting is assigned before this call, which receives Nothing as its argument. Its
        ' Boolean result becomes the function's return value.
        Retorna = PrintDoc.PrintDocument(Nothing)

        Return Retorna

    End Function

End Class
