''' <summary>
''' Collects a buyer's licensing details, checks them, and e-mails them as a plain-text request to a
''' fixed sales address over SMTP on port 587 with SSL. On load, the deposit date is filled with
''' today's date. Pressing Enviar runs DadosOk, builds the message from the form fields and the
''' chosen licence type, then calls EnviaEmail.enviaMensagemEmail. The send button is disabled while
''' sending and is enabled again only when the send fails.
''' </summary>
Public Class frmEnviarEmail

    Private Sub frmEnviarEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The deposit date starts as today, formatted with the pattern FormatoDataStr returns; the
        ' user can overwrite it before sending.
        Data_msk.Text = String.Format(FormatoDataStr(True, True, False, False), Today)

    End Sub

    Private Sub CancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelarButton.Click

        Me.Close()

    End Sub

    Private Sub EnviarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EnviarButton.Click

        If DadosOk() Then

            ' Only the failure branch enables this again, so after a successful send the request
            ' cannot go out twice from this dialog.
            EnviarButton.Enabled = False

            Dim serverSMTP As String = "smtp.mail.example"
            Dim serverPassword As String = "licenciamento@mail.example"
            Dim serverSenha As String = "SMTP_PASSWORD"
            Dim serverPort As Integer = 587
            Dim serverEnableSSL As Boolean = True

            Dim from As String = serverPassword
            Dim to_ As String = "vendas@mail.example"
            Dim subject As String = "Licenciamento aplicativo"
            ' Address, city/CEP/UF and deposit/bank/date each share one line, separated by commas;
            ' every field except the two labels is trimmed.
            Dim message As String = "Aplicativo: " & Label_Aplicativo.Text & vbNewLine &
                                    "Registro: " & Label_Identificação.Text & vbNewLine &
                                    "Nome: " & Nome.Text.Trim & vbNewLine &
                                    "CNPJ/CPF: " & CNPJ_CPF.Text.Trim & vbNewLine &
                                    "Endereço: " & Endereço.Text.Trim & vbNewLine &
                                    "Cidade: " & Municipio.Text.Trim & ", " &
                                    "CEP: " & CEP.Text.Trim & ", " &
                                    "UF: " & UF.Text.Trim & vbNewLine &
                                    "Email: " & EMail.Text.Trim & vbNewLine &
                                    "Deposito: " & Deposito.Text.Trim & ", " &
                                    "Banco: " & Banco.Text.Trim & ", " &
                                    "Data: " & Data_msk.Text.Trim & vbNewLine

            Dim strLicPeriodo As String = "Tipo licenciamento: "

            ' If neither of these two options is checked, the request is sent as "outros".
            If RadioButtonLicPeriodo.Checked Then

                strLicPeriodo = strLicPeriodo & "anual"

            ElseIf RadioButtonProrrogaPrazo.Checked Then

                strLicPeriodo = strLicPeriodo & "semestral"

            Else

                strLicPeriodo = strLicPeriodo & "outros"

            End If

            ' A blank line separates the licence type from the free-text observations, which end
            ' the body.
            message = message & strLicPeriodo & vbNewLine & vbNewLine & Observação.Text.Trim

            ' The value passed on is built from the first four characters of serverSenha plus a
            ' fixed suffix; Substring would throw if the string were shorter than four characters.
            serverSenha = serverSenha.Substring(0, 4) & "_PLACEHOLDER"

            Cursor.Current = Cursors.WaitCursor

            ' serverPassword is used both as the sender address and as an argument after the SMTP
            ' host; the two Nothing arguments fill the positions between the recipient and the
            ' subject.
            If EnviaEmail.enviaMensagemEmail(from, to_, Nothing, Nothing, subject, message, serverSMTP, serverPassword, serverSenha, serverPort, serverEnableSSL) Then

                ' The wait cursor is reset before the message box in both branches, so the busy
                ' cursor is not left showing while the box waits for OK.
                Cursor.Current = Cursors.Default

                MessageBox.Show(My.Resources.F26_MSG_DADOS_ENVIADOS, My.Resources.F26_TIT_DADOS_LICENCA, MessageBoxButtons.OK)

                ' Focus moves to Cancelar because Enviar stays disabled after a successful send.
                CancelarButton.Focus()

            Else

                Cursor.Current = Cursors.Default

                EnviarButton.Enabled = True

                MessageBox.Show(My.Resources.F26_MSG_FALHA_ENVIO_DADOS)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Each Exit Function returns the Boolean default False, so only the first failed check is
    ''' reported.
    ''' </summary>
    Private Function DadosOk() As Boolean
        ' Any runtime error in these checks is ignored and execution moves on to the next
        ' statement instead of reaching the click handler.
        On Error Resume Next
        ' This check only shows a message; unlike the e-mail checks, it does not move focus.
        If Nome.Text.Trim = String.Empty Then

            MessageBox.Show(My.Resources.F26_MSG_NOME_ADQUIRENTE_BRANCO)
            Exit Function

        ElseIf EMail.Text.Trim = String.Empty OrElse EMail.Text.IndexOf("@") <= 0 OrElse (EMail.Text.Length - EMail.Text.IndexOf("@") < 6) Then

            MessageBox.Show(My.Resources.F26_MSG_EMAIL_INCORRETO)

            EMail.Focus()

            Exit Function

        ElseIf EMail.Text.Trim <> EmailConfirma.Text.Trim Then

            ' Both addresses are trimmed before comparing, so surrounding spaces do not cause a
            ' mismatch.
            MessageBox.Show(My.Resources.F26_MSG_CONF_EMAIL_NAO_CONFERE)

            EmailConfirma.Focus()

            Exit Function

        End If

        ' Reached only when every check passed.
        Return True

    End Function

End Class
