Public Class SenhaAdminPrincipal

  Public Shared Function SenhaOk(ByRef cn As OleDb.OleDbConnection) As Boolean
    '--------------------------------------------
    '1. Instância e variável de controle
    '--------------------------------------------
    Dim bRet As Boolean = False
    Dim frmAlt As New frmSenhaAdministrador
    '------------------------------------------------
    '2. Passando a conexão usada neste formulário
    '   para o frmSenha
    '------------------------------------------------
    frmAlt.ConexaoOleDB = cn
    '-----------------------------------------
    '3. Se o botão "OK" foi clicado, então
    '   capturar resposta
    '-----------------------------------------
    If frmAlt.ShowDialog() = Windows.Forms.DialogResult.OK Then
      bRet = frmAlt.SenhaOk
    End If
    '----------
    '4. Final
    '----------
    frmAlt.Dispose()
    Return bRet

  End Function

End Class
