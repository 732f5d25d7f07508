''' <summary>
''' Turns scroll-bar movement into steps of a number held as text. A rising bar value lowers the
''' number, with a floor of 1. A falling bar value raises it. iValueOld is updated by reference so
''' the caller keeps it between calls.
''' </summary>
Public Class AddVScrollBar

    Public Shared Function ValueChanged(ByRef VScrollBar1 As VScrollBar, ByRef iValueOld As Integer, ByVal Texto As String) As String
        If Texto.Trim.Equals(String.Empty) Then Texto = "0"
        Dim wValor As Double = 0
        Try
            wValor = CType(Texto, Double)
        Catch ex As Exception
            Texto = "0"
            wValor = 0
        End Try
        If VScrollBar1.Value > iValueOld Then
            If wValor > 1 Then
                Texto = wValor - 1
            Else
                Texto = "1"
            End If
            iValueOld = VScrollBar1.Value
        ElseIf VScrollBar1.Value < iValueOld Then
            Texto = wValor + 1
            iValueOld = VScrollBar1.Value
        End If

        Try
            ' Near either end of its range the bar is recentred at 1000 so it can keep scrolling;
            ' failures of that assignment are ignored.
            If VScrollBar1.Value <= VScrollBar1.Minimum OrElse VScrollBar1.Value >= VScrollBar1.Maximum - VScrollBar1.LargeChange + 1 Then
                VScrollBar1.Value = 1000
                iValueOld = VScrollBar1.Value
            End If
        Catch ex As Exception
        End Try

        Return Texto
    End Function

End Class
