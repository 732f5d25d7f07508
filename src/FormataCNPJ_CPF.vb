''' <summary>
''' Aplica a máscara de CNPJ (00.000.000/0000-00) ou de CPF (000.000.000-00) aos números já
''' digitados na caixa de texto e deixa o cursor no fim.
''' </summary>
Public Class FormataCNPJ_CPF

    Public Shared Sub CNPJ(ByVal tb As TextBox)
        Formata(tb, "##.###.###/####-##")
    End Sub

    Public Shared Sub CPF(ByVal tb As TextBox)
        Formata(tb, "###.###.###-##")
    End Sub

    Private Shared Sub Formata(ByVal tb As TextBox, ByVal Mascara As String)
        Dim numeros As New Queue(Of Char)(tb.Text.Where(AddressOf Char.IsDigit))
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In Mascara
            If numeros.Count = 0 Then Exit For
            sb.Append(If(c = "#"c, numeros.Dequeue, c))
        Next
        tb.Text = sb.ToString
        tb.SelectionStart = tb.TextLength
    End Sub

End Class
