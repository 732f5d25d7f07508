Imports System.Net
Imports System.Net.Mail
''' <summary>
''' Envio de uma mensagem por SMTP. Devolve False quando o envio falha.
''' </summary>
Public Class EnviaEmail

    ''' <summary>
    ''' Any exception returns False and its cause is lost. This includes a bad address in the
    ''' message, Cc or Cco, and a server or authentication failure.
    ''' </summary>
    Public Shared Function enviaMensagemEmail(ByVal De As String, ByVal Para As String, ByVal Cc As String, ByVal Cco As String, _
                                              ByVal Assunto As String, ByVal Mensagem As String, ByVal ServidorSMTP As String, _
                                              ByVal Usuario As String, ByVal Senha As String, ByVal Porta As Integer, _
                                              ByVal HabilitaSSL As Boolean) As Boolean
        Try
            ' Using disposes the message and the client whether Send returns or throws.
            Using msg As New MailMessage(De, Para, Assunto, Mensagem), smtp As New SmtpClient(ServidorSMTP, Porta)
                ' Cc and Cco are each added as one string. An empty or Nothing value adds no
                ' recipient.
                If Not String.IsNullOrEmpty(Cc) Then msg.CC.Add(Cc)
                If Not String.IsNullOrEmpty(Cco) Then msg.Bcc.Add(Cco)
                smtp.EnableSsl = HabilitaSSL
                ' Credentials are set on every call, even when Usuario and Senha are empty.
                smtp.Credentials = New NetworkCredential(Usuario, Senha)
                smtp.Send(msg)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
