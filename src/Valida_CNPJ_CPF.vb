''' <summary>
''' Confere os dígitos verificadores de CNPJ e CPF. Com ComMascara = True o texto pode trazer a
''' máscara (pontos, barra e traço); com False deve trazer só os números. PermiteBranco aceita o
''' campo vazio.
''' </summary>
Public Class Valida_CNPJ_CPF

    Private msCNPJ As String = String.Empty
    Private msCPF As String = String.Empty

    Public Property PermiteBranco() As Boolean = False
    Public Property ComMascara() As Boolean = False

    Public WriteOnly Property CNPJ() As String
        Set(ByVal value As String)
            msCNPJ = If(value, String.Empty)
        End Set
    End Property

    Public WriteOnly Property CPF() As String
        Set(ByVal value As String)
            msCPF = If(value, String.Empty)
        End Set
    End Property

    Public ReadOnly Property CNPJValido() As Boolean
        Get
            Return Valido(msCNPJ, 14, {5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2})
        End Get
    End Property

    Public ReadOnly Property CPFValido() As Boolean
        Get
            Return Valido(msCPF, 11, {10, 9, 8, 7, 6, 5, 4, 3, 2})
        End Get
    End Property

    ' Pesos do primeiro dígito; os do segundo são os mesmos precedidos do peso seguinte.
    Private Function Valido(ByVal Texto As String, ByVal Tamanho As Integer, ByVal Pesos() As Integer) As Boolean
        Texto = Texto.Trim
        If ComMascara Then Texto = Texto.Replace(".", "").Replace("-", "").Replace("/", "").Trim
        If Texto.Length = 0 Then Return PermiteBranco
        If Texto.Length <> Tamanho OrElse Not Texto.All(AddressOf Char.IsDigit) Then Return False
        If Texto.Distinct.Count = 1 Then Return False
        Dim pesos2 As New List(Of Integer)(Pesos)
        pesos2.Insert(0, If(Pesos(0) = 5, 6, 11))
        Return Digito(Texto, Pesos) = Val(Texto(Tamanho - 2)) AndAlso Digito(Texto, pesos2.ToArray) = Val(Texto(Tamanho - 1))
    End Function

    Private Shared Function Digito(ByVal Numero As String, ByVal Pesos() As Integer) As Integer
        Dim soma As Integer = 0
        For i As Integer = 0 To Pesos.Length - 1
            soma += Val(Numero(i)) * Pesos(i)
        Next
        Dim resto As Integer = soma Mod 11
        Return If(resto < 2, 0, 11 - resto)
    End Function

End Class
