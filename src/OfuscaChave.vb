''' <summary>
''' Rebuilds a key by keeping its first eight characters, reordering the fifteen characters that
''' follow by a position table, and appending the characters at positions 23 and 24 unchanged. Those
''' two trailing characters also choose the table: their character codes are summed, reduced Mod 10
''' and passed to GetMatrizOfusca, so the same trailing pair always gives the same reordering.
''' </summary>
Public Class OfuscaChave

    Public Function DesofuscaChave(ByVal chave As String) As String

        Dim asciitotal As Integer
        Dim seq As Integer

        Dim squadofiscal As String
        Dim matrizofusca As Integer()

        ' Chave must be at least 25 characters long or the Substring calls throw; anything past
        ' the 25th character is dropped from the result.
        Dim vlrchars(1) As String

        'Seleciona a sequencia do quadro
        vlrchars(0) = chave.Substring(23, 1)
        vlrchars(1) = chave.Substring(24, 1)

        asciitotal = Asc(vlrchars(0)) + Asc(vlrchars(1))

        ' Example: trailing '4' (52) and '7' (55) sum to 107, so seq is 7 and table 7 is used.
        seq = asciitotal Mod 10

        'Pega apenas a parte numerica da chave (15 caracteres a partir da posiçăo 8)
        Dim parteNumerica As String = chave.Substring(8, 15)

        'Captura o simbolo mais a sequencia do quadro fiscal : ex : 234 .. 700
        squadofiscal = String.Empty

        'Retorna um array com a ordem no qual os caracteres da chave devem obedecer para poder ser gravada ..
        matrizofusca = GetMatrizOfusca(seq)

        Dim cc As Char
        Dim vchar0(matrizofusca.Count - 1) As Char
        For i As Integer = 0 To (matrizofusca.Count - 1)
            ' Character i of the numeric part lands in the slot named by entry i; with table 0,
            ' character 0 goes to slot 6 and character 1 to slot 0.
            vchar0(matrizofusca(i)) = parteNumerica.Chars(i)
        Next

        For Each cc In vchar0
            squadofiscal += cc.ToString
        Next

        'Remontando a chave ...

        chave = chave.Substring(0, 8) & squadofiscal & vlrchars(0) & vlrchars(1)

        DesofuscaChave = chave
    End Function

    ''' <summary>
    ''' Any index outside 0 to 9 falls to the last table.
    ''' </summary>
    Private Function GetMatrizOfusca(ByVal indice As Integer) As Integer()

        Select Case indice
            Case 0
                Return New Integer() {6, 0, 10, 11, 7, 9, 1, 13, 8, 5, 2, 14, 4, 12, 3}
            Case 1
                Return New Integer() {4, 9, 14, 6, 12, 0, 7, 2, 3, 13, 5, 1, 8, 11, 10}
            Case 2
                Return New Integer() {10, 14, 11, 3, 4, 9, 2, 5, 12, 0, 7, 6, 13, 8, 1}
            Case 3
                Return New Integer() {2, 14, 11, 9, 7, 12, 13, 4, 10, 5, 3, 6, 8, 0, 1}
            Case 4
                Return New Integer() {9, 0, 1, 11, 14, 7, 4, 13, 5, 2, 6, 3, 12, 10, 8}
            Case 5
                Return New Integer() {13, 9, 0, 4, 3, 6, 5, 1, 14, 2, 8, 12, 11, 7, 10}
            Case 6
                Return New Integer() {7, 5, 4, 8, 14, 6, 0, 11, 2, 13, 9, 3, 10, 12, 1}
            Case 7
                Return New Integer() {5, 10, 13, 4, 0, 2, 1, 11, 14, 7, 9, 6, 8, 12, 3}
            Case 8
                Return New Integer() {12, 8, 4, 7, 0, 14, 11, 5, 13, 6, 1, 10, 3, 9, 2}
            Case 9
                Return New Integer() {8, 3, 2, 11, 0, 1, 10, 9, 14, 7, 6, 5, 4, 13, 12}
            Case Else
                Return New Integer() {11, 3, 2, 8, 0, 1, 10, 9, 14, 7, 6, 5, 13, 12, 4}
        End Select

    End Function

End Class
