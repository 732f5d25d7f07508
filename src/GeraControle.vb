Imports System.Security.Cryptography
Imports System.Text
''' <summary>
''' Gera a marca de integridade gravada em Usuarios.Controle: um resumo do login, da senha e do papel
''' do usuário. Qualquer alteração de um deles fora do aplicativo deixa de conferir no login.
''' </summary>
Public Class GeraControle

    Public Shared Function GetControle(ByVal Login As String, ByVal Senha As String, ByVal Id_Papel As Integer, ByVal Tamanho As Integer) As String
        Dim texto As String = Login.Trim.ToLower & "|" & Senha & "|" & Id_Papel.ToString
        Dim sb As New StringBuilder
        Using sha As SHA256 = SHA256.Create()
            For Each b As Byte In sha.ComputeHash(Encoding.UTF8.GetBytes(texto))
                sb.Append(b.ToString("X2"))
            Next
        End Using
        Return sb.ToString.Substring(0, Math.Min(Tamanho, sb.Length))
    End Function

End Class
