Imports System.Security.Cryptography
Imports System.Text
''' <summary>
''' Cifra simétrica e reversível de textos, usada para as senhas dos usuários (chave = login), a senha
''' do banco de dados no arquivo de configuração e o registro da licença. O mesmo texto com a mesma
''' chave dá sempre o mesmo resultado, de modo que o login pode comparar as formas cifradas.
''' </summary>
Public Class Encryptação

    Public Function Encrypta(ByVal texto As String, ByVal chave As String) As String
        If String.IsNullOrEmpty(texto) Then Return String.Empty
        Return Convert.ToBase64String(Aplica(Encoding.UTF8.GetBytes(texto), chave))
    End Function

    ''' <summary>
    ''' Um texto que não veio de Encrypta volta vazio.
    ''' </summary>
    Public Function DesEncrypta(ByVal texto As String, ByVal chave As String) As String
        If String.IsNullOrEmpty(texto) Then Return String.Empty
        Try
            Return Encoding.UTF8.GetString(Aplica(Convert.FromBase64String(texto), chave))
        Catch ex As FormatException
            Return String.Empty
        End Try
    End Function

    ' XOR com um fluxo de bytes tirado de SHA-256(chave + contador de bloco).
    Private Function Aplica(ByVal dados() As Byte, ByVal chave As String) As Byte()
        Dim saida(dados.Length - 1) As Byte
        Using sha As SHA256 = SHA256.Create()
            Dim bloco() As Byte = Nothing
            For i As Integer = 0 To dados.Length - 1
                If i Mod 32 = 0 Then bloco = sha.ComputeHash(Encoding.UTF8.GetBytes(chave & "|" & (i \ 32).ToString))
                saida(i) = dados(i) Xor bloco(i Mod 32)
            Next
        End Using
        Return saida
    End Function

End Class
