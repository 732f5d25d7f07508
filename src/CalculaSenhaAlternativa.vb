''' <summary>
''' Derives a numeric password from the date's day, month and year, a multiplier and a numeric
''' master password. The same inputs always give the same text, and a non-numeric master password
''' makes CLng throw.
''' </summary>
Public Class CalculaSenhaAlternativa


    Public Shared Function SenhaAlternativa(ByVal Hoje As Date, ByVal SenhaMestra As String, ByVal Multiplicador As Integer) As String
        Dim auxiliar As Long
        Dim miDia As Long
        Dim miMes As Long
        Dim miAno As Long

        miDia = Hoje.Day
        miMes = Hoje.Month
        miAno = Hoje.Year

        auxiliar = (miDia * 64) + (miMes * 32) + (miAno * 16) + (miDia * miMes * miAno)
        auxiliar *= Multiplicador
        auxiliar += CLng(SenhaMestra)

        Return auxiliar.ToString
    End Function

End Class
