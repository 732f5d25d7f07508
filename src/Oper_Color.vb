' Converts between Color values and text in the form R;G;B, falling back to fixed colours when the
' text is empty or cannot be parsed.
Imports System.Data.OleDb
Public Class Oper_Color

    Public Shared Function ConverteRGBColor(ByVal sRGB As String) As Color
        Dim clrReturn As New Color
        ' In Visual Basic, Nothing also equals String.Empty, so both cases get the default.
        If (sRGB = String.Empty) OrElse sRGB Is Nothing Then sRGB = "192;255;255"
        Try
            Dim arrStrRGB() As String = SeparaRGB(sRGB)
            clrReturn = Color.FromArgb(CInt(arrStrRGB(0)), CInt(arrStrRGB(1)), CInt(arrStrRGB(2)))
        Catch ex As Exception
            ' Reached when a part is not numeric, there are fewer than three parts, or a value
            ' lies outside 0 to 255; for example, "10;20" gives 255,255,240.
            clrReturn = Color.FromArgb(255, 255, 240)
        End Try
        Return clrReturn
    End Function

    Public Shared Function RGBConverter(ByVal cor As Color) As String
        ' The inverse of ConverteRGBColor: Color.FromArgb(10, 20, 30) gives "10;20;30", and alpha
        ' is dropped.
        Return cor.R.ToString & ";" & cor.G.ToString & ";" & cor.B.ToString
    End Function

    '-o parâmetro é uma string da forma: 192;255;255
    Public Shared Function SeparaRGB(ByVal sRGB As String) As String()
        If (sRGB = String.Empty) OrElse sRGB Is Nothing Then sRGB = "192;255;255"
        Return sRGB.Split(";"c)
    End Function

End Class
