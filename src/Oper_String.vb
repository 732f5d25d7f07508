''' <summary>
''' Shared string helpers that normalise letter case after trimming, and that split the first line
''' off a text passed ByRef, shortening the caller's variable.
''' </summary>
Public Class Oper_String

    ''' <summary>
    ''' Trims, then uppercases the first character and lowercases the rest, so "  mARIA " becomes
    ''' "Maria". An empty or all-space input returns an empty string.
    ''' </summary>
    Public Shared Function FirstCharToUpper(ByVal palavra As String) As String
        Dim retorno As String = String.Empty

        palavra = palavra.Trim

        If Not palavra.Equals(String.Empty) Then
            retorno = palavra.Substring(0, 1).ToUpper
        End If

        If palavra.Length > 1 Then
            retorno = retorno & palavra.Substring(1).ToLower
        End If

        Return retorno
    End Function

    ''' <summary>
    ''' Both branches lowercase, so the whole trimmed string comes back in lower case: "ABC" becomes
    ''' "abc".
    ''' </summary>
    Public Shared Function FirstCharToLower(ByVal palavra As String) As String
        Dim retorno As String = String.Empty

        palavra = palavra.Trim

        If Not palavra.Equals(String.Empty) Then
            retorno = palavra.Substring(0, 1).ToLower
        End If

        If palavra.Length > 1 Then
            retorno = retorno & palavra.Substring(1).ToLower
        End If

        Return retorno
    End Function

    ''' <summary>
    ''' Returns the text before the first Environment.NewLine and removes that line and its break
    ''' from Texto. For example, "a" CR LF "b" returns "a" and leaves "b". Without a break, it
    ''' returns everything and leaves Texto empty. For empty or Nothing input, it returns Nothing
    ''' and leaves Texto unchanged.
    ''' </summary>
    Public Shared Function PrimeiraLinha(ByRef Texto As String) As String
        PrimeiraLinha = Nothing

        If Not Texto Is String.Empty AndAlso Not Texto Is Nothing Then
            Try

                Dim posicao As Integer = Texto.IndexOf(Environment.NewLine)

                If posicao = -1 Then
                    PrimeiraLinha = Texto
                    Texto = String.Empty
                    Exit Function
                Else
                    PrimeiraLinha = Texto.Substring(0, posicao)
                    ' Skips two characters, which is the length of Environment.NewLine on Windows
                    ' (CR LF).
                    Texto = Texto.Substring(posicao + 2)
                End If

            Catch ex As Exception
                Texto = Nothing
            End Try
        End If

    End Function

End Class
