Public Class DadosComputador

    Private Const kSecaoReg As String = "Computador"
    Private Const kChaveReg As String = "Id_Computador"

    Public Shared Function LerIdComputador() As Integer
        '2.0.275 - Retorna o numero do microterminal na secao Comptador para VB NET  
        Dim iRet As Integer = 1
        Try
            ' If the value is missing or not an integer, terminal 1 is used.
            iRet = CInt(AppConfigTrab.LerAppConfig(kSecaoReg, kChaveReg, iRet.ToString, True, ""))
        Catch ex As Exception
            iRet = 1
        End Try
        Return iRet
    End Function


    ''' <summary>
    ''' grava o numero do microterminal na secao Comptador para VB NET
    ''' </summary>
    ''' <param name="NumeroComputador">Numero do terminal</param>
    ''' <remarks></remarks>
    Public Shared Sub SalvaIdComputador(NumeroComputador As Integer)
        '2.0.276 - Grava o numero do microterminal na secao Comptador para VB NET 
        AppConfigTrab.SalvaAppConfig(kSecaoReg, kChaveReg, NumeroComputador.ToString, True, "")
    End Sub

End Class
