Public Class SenhaAlternativa

  Private Const LOGIN_ADMIN As String = "admin"

  Public Function VerSenhasAlternativas(ByVal Login As String, ByVal Senha As String, Optional UsarSenhaProv As Boolean = True) As Boolean
    '-----------------------------------------------------------------------------
    '1. Se for o login do administrador, então verificar a senha mestra
    '   e a senha provisória
    '-----------------------------------------------------------------------------
    Dim bRet As Boolean = False
    Dim LoginAdmin As String = LOGIN_ADMIN
    Select Case Login
      Case LoginAdmin
        '--------------------------------
        '2. Verificando senha mestra
        '--------------------------------
        Dim SenhaMestra As String = GetSenhaMestra()
        If (Senha <> SenhaMestra) Then
          If (Senha <> "SENHA_SUPORTE_PLACEHOLDER") AndAlso _
             (Not UsarSenhaProv OrElse Not VerSenhaProvisoria(Senha, SenhaMestra)) Then
            Exit Function
          End If
        End If
        bRet = True
    End Select
    Return bRet

  End Function

  Private Function VerSenhaProvisoria(ByVal Senha As String, SenhaMestra As String) As Boolean

    On Error Resume Next
    '--------------------------------------------------------
    '3. Consultando diariamente as possíveis senhas móveis
    '--------------------------------------------------------
    Dim bRet As Boolean = False
    Dim dCurDate As Date = Today
    '----------------------------------------------------------
    '4. Só ver senhas dos dias posteriores à efetivação da
    '   licença
    '----------------------------------------------------------
    ' Days are compared: the last access carries its time of day, which Today never reaches.
    If dCurDate >= DataUltimoAcesso().Date Then
      Dim SenhaProv As String = String.Empty
      For i As Int32 = 0 To 1
        ' The code shows no multiplier for this call; 11 is the one the other caller (LicençaOk) uses.
        SenhaProv = CalculaSenhaAlternativa.SenhaAlternativa(dCurDate, SenhaMestra, 11)
        If SenhaProv = Senha Then
          bRet = True
          Exit For
        End If
        dCurDate = DateAdd(DateInterval.Day, -1, dCurDate)
      Next
    End If

    Return bRet

  End Function

  Private Function GetSenhaMestra() As String
    Dim oReg As New RegistroAplicativo
    Dim strSenhaMestra As String = oReg.SenhaMestra
    oReg = Nothing
    Return strSenhaMestra
  End Function

  Private Function DataUltimoAcesso() As Date
    Dim La As New ActiveLock17
    Dim dLastDate As Date = La.LastRunDate
    La = Nothing
    Return dLastDate
  End Function

End Class
