Public Class Converte
    ''' <summary>
    ''' The text is read with the current culture, so "1,5" is 1.5 under pt-BR. Empty or unparseable
    ''' text yields 0.
    ''' </summary>
    Public Shared Function CToDec(sValor As String) As Decimal
        Dim dec As Decimal = CDec(0)
        Try
            dec = CDec(sValor)
        Catch ex As Exception
            dec = 0
        End Try
        Return dec
    End Function

    Public Shared Function CToDec(oValor As Object) As Decimal
        Dim dec As Decimal = CDec(0)
        Try
            ' Both DBNull and any unconvertible value end up as 0.
            If IsDBNull(oValor) Then
                oValor = 0
            End If
            dec = CDec(oValor)
        Catch ex As Exception
            dec = 0
        End Try
        Return dec
    End Function

    ''' <summary>
    ''' Converte um possivel valor string para integer.
    ''' </summary>
    ''' <param name="oValor"></param>
    ''' <param name="RetornoSeErro">Integer = 0</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CToInt(oValor As Object, Optional RetornoSeErro As Integer = 0) As Integer
        ' CInt rounds half to even, so 2.5 gives 2 and 3.5 gives 4. Nothing gives 0. DBNull,
        ' values out of Integer range and unparseable values return RetornoSeErro.
        Dim iRet As Integer = CInt(0)
        Try
            iRet = CInt(oValor)
        Catch ex As Exception
            iRet = RetornoSeErro
        End Try
        Return iRet
    End Function

    ''' <summary>
    ''' Converte um possivel valor string para integer.
    ''' </summary>
    ''' <param name="sValor"></param>
    ''' <param name="RetornoSeErro">Integer = 0</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CToInt(sValor As String, Optional RetornoSeErro As Integer = 0) As Integer
        Dim iRet As Integer = CInt(0)
        Try
            iRet = CInt(sValor)
        Catch ex As Exception
            iRet = RetornoSeErro
        End Try
        Return iRet
    End Function

    ''' <summary>
    ''' Converte um possivel valor para date.
    ''' </summary>
    ''' <param name="oValor"></param>
    ''' <param name="RetornoSeErro">DateTime = Nothing</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CToDate(oValor As Object, Optional RetornoSeErro As DateTime = Nothing) As DateTime
        ' When RetornoSeErro is omitted, a failure returns DateTime.MinValue.
        Dim RetDate As DateTime
        Try
            RetDate = CDate(oValor)
        Catch ex As Exception
            RetDate = RetornoSeErro
        End Try
        Return RetDate
    End Function

    ''' <summary>
    ''' Converte um possivel valor string para date.
    ''' </summary>
    ''' <param name="sValor"></param>
    ''' <param name="RetornoSeErro">DateTime = Nothing</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CToDate(sValor As String, Optional RetornoSeErro As DateTime = Nothing) As DateTime
        Dim RetDate As DateTime
        Try
            RetDate = CDate(sValor)
        Catch ex As Exception
            RetDate = RetornoSeErro
        End Try
        Return RetDate
    End Function

    Public Shared Function CToSng(oValor As Object) As Single
        Dim Valor As Single = 0
        Try
            ' DBNull and failures give 0 here, as they do in CToDbl.
            If IsDBNull(oValor) Then
                oValor = 0
            End If
            Valor = CSng(oValor)
        Catch ex As Exception
            Valor = 0
        End Try
        Return Valor
    End Function

    Public Shared Function CToDbl(oValor As Object) As Double
        Dim Valor As Double = 0
        Try
            If IsDBNull(oValor) Then
                oValor = 0
            End If
            Valor = CDbl(oValor)
        Catch ex As Exception
            Valor = 0
        End Try
        Return Valor
    End Function


    ''' <summary>
    ''' Transforma um valor numérico na correspondente String com a quantidade de 
    ''' caracteres em Tamanho igual para todos os casos, desde que o valor da 
    ''' variável Tamanho seja suficiente para comportar o caso de maior numero de 
    ''' caracteres. A função complementa com espaços a esquerda para ajustar ao 
    ''' campo e aplica máscara conforme tipo de mascara.
    ''' </summary>
    ''' <param name="dValor">Decimal</param>
    ''' <param name="Tamanho">Integer = 0</param>
    ''' <param name="ZeroBranco">Boolean = True</param>
    ''' <param name="iTipoMascara">Integer = 0</param>
    ''' <returns>String</returns>
    ''' <remarks>Default Tamanho = 0, ZeroBranco = true, iTipoMascara = 0</remarks>
    Public Shared Function Mascara(ByVal dValor As Decimal, Optional ByVal Tamanho As Integer = 0, Optional ByVal ZeroBranco As Boolean = True, Optional ByVal iTipoMascara As Integer = 0) As String

        Dim s = String.Empty
        Dim sRet = String.Empty

        'Converte valor Decimal em String formato #,###,##0.00
        If dValor <> 0 OrElse ZeroBranco = False Then
            ' A zero value with ZeroBranco True returns "", not Tamanho spaces. PadLeft never
            ' cuts, so a longer result exceeds Tamanho. Under en-US, 1234.5 with Tamanho 12 gives
            ' four spaces and then "1,234.50".
            s = dValor.ToString(TipoMascara(iTipoMascara))

            'Complementa com espaços a esquerda para ajustar ao campo
            sRet = s.PadLeft(Tamanho)
        End If

        Return sRet
    End Function

    ''' <summary>
    ''' Transforma um valor object na correspondente string com a quantidade de 
    ''' caracteres em Tamanho igual para todos os casos, desde que o valor da 
    ''' variável Tamanho seja suficiente para comportar o caso de maior numero de 
    ''' caracteres. A função complementa com espaços a esquerda para ajustar ao 
    ''' campo e aplica máscara conforme tipo de mascara.
    ''' </summary>
    ''' <param name="oValor"></param>
    ''' <param name="Tamanho"></param>
    ''' <param name="ZeroBranco"></param>
    ''' <param name="iTipoMascara"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Mascara(ByVal oValor As Object, Optional ByVal Tamanho As Integer = 0, Optional ByVal ZeroBranco As Boolean = True, Optional ByVal iTipoMascara As Integer = 0) As String
        Dim decVal As Decimal = 0
        decVal = CToDec(oValor)
        Return Mascara(decVal, Tamanho, ZeroBranco, iTipoMascara)
    End Function

    ''' <summary>
    ''' Transforma um valor string na correspondente string com a quantidade de 
    ''' caracteres em Tamanho igual para todos os casos, desde que o valor da 
    ''' variável Tamanho seja suficiente para comportar o caso de maior numero de 
    ''' caracteres. A função complementa com espaços a esquerda para ajustar ao 
    ''' campo e aplica máscara conforme tipo de mascara.
    ''' </summary>
    ''' <param name="sValor"></param>
    ''' <param name="Tamanho"></param>
    ''' <param name="ZeroBranco"></param>
    ''' <param name="iTipoMascara"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Mascara(sValor As String, Optional ByVal Tamanho As Integer = 0, Optional ByVal ZeroBranco As Boolean = True, Optional ByVal iTipoMascara As Integer = 0) As String
        Return Mascara(CToDec(sValor), Tamanho, ZeroBranco, iTipoMascara)
    End Function


    ''' <summary>
    ''' An unknown iTipo falls back to the type 0 mask.
    ''' </summary>
    Private Shared Function TipoMascara(iTipo As Integer) As String
        Dim sTipoMascara As String = "###,###,##0.00"
        Select Case iTipo
            Case 0
                sTipoMascara = "###,###,##0.00"
            Case 1
                ' Separate sections drop the minus sign: 50 gives "50.00 D" and -50 gives "50.00
                ' C".
                sTipoMascara = "###,###,##0.00 \D;###,###,##0.00 \C;0.00 \  "
            Case 2
                sTipoMascara = "###,###,##0.00"
        End Select
        Return sTipoMascara
    End Function

    ''' <summary>
    ''' Converte um valor em texto com formato sem separador de milhares
    ''' </summary>
    ''' <param name="oValor"></param>
    ''' <param name="Mascara">= "###,###,##0"</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function MascaraQuantidade(oValor As Object, Optional ByVal Mascara As String = Nothing) As String
        Dim dblVal As Double = 0
        Try
            ' A failure or DBNull becomes 0 before formatting.
            dblVal = Converte.CToDbl(oValor)
        Catch ex As Exception
            dblVal = 0
        End Try
        Return MascaraQuantidade(dblVal, Mascara)
    End Function

    ''' <summary>
    ''' Converte um valor em texto com formato sem separador de milhares
    ''' </summary>
    ''' <param name="dValor"></param>
    ''' <param name="Mascara">= "###,###,##0"</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function MascaraQuantidade(dValor As Double, Optional ByVal Mascara As String = Nothing) As String
        ' The default mask rounds to a whole number and groups thousands: under en-US, 1234.6
        ' gives "1,235".
        If Mascara Is Nothing Then Mascara = "###,###,##0"
        Return dValor.ToString(Mascara)
    End Function

End Class
