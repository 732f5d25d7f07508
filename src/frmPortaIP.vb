''' <summary>
''' Form for setting and saving the port stored under the "DataBase" section, showing this
''' computer's IPv4 address and two clickable store links. Accept saves the port only when DadosOk
''' approves it and leaves the form open, while Cancel closes it without saving.
''' </summary>
Public Class frmPortaIP

    Dim url1 As String = "https://play.google.com/store/apps/details?id=br.com.fendeza.comanda1"
    Dim url2 As String = "https://play.google.com/store/apps/details?id=br.com.fendeza.pedidos"

    Private Sub frmPortaIP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim porta As String
        ' Must come before the read, because the box text is passed as an argument to
        ' LerAppConfig.
        Porta_TextBox.Text = "8080"
        porta = AppConfigTrab.LerAppConfig("DataBase", "porta", Porta_TextBox.Text, True, String.Empty).ToString.Trim
        Porta_TextBox.Text = porta
        IP_Computador.Text = IP_e_Host.GetIPv4Address
        ComandaAndroid_LinkLabel.Text = url1
        PedidoCelular_LinkLabel.Text = url2
        ' Makes the whole label text, from character 0, the clickable area.
        ComandaAndroid_LinkLabel.Links.Add(0, url1.Length())
        PedidoCelular_LinkLabel.Links.Add(0, url2.Length())
    End Sub

    Private Sub Aceitar_Button_Click(sender As Object, e As EventArgs) Handles Aceitar_Button.Click

        If DadosOk() Then AppConfigTrab.SalvaAppConfig("DataBase", "porta", Porta_TextBox.Text, True, String.Empty)

    End Sub

    Private Function DadosOk() As Boolean

        Dim ok As Boolean = False
        ' The trimmed text is written back so the saved value has no surrounding spaces.
        Porta_TextBox.Text = Porta_TextBox.Text.Trim
        Try
            If (IsNumeric(Porta_TextBox.Text)) Then
                Dim int As Int32 = CInt(Porta_TextBox.Text)
                ' For example, "2999" shows the range message, resets the box to 8080 and returns
                ' False, so nothing is saved on that click.
                If (int < 3000 Or int > 65535) Then
                    MessageBox.Show("intervalo de 3000 a 65535")
                    Porta_TextBox.Text = "8080"
                Else
                    ok = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erro")
        End Try
        Return ok

    End Function

    Private Sub Cancelar_Button_Click(sender As Object, e As EventArgs) Handles Cancelar_Button.Click
        Me.Close()
    End Sub

    Private Sub ComandaAndroid_LinkLabel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles ComandaAndroid_LinkLabel.LinkClicked
        Try

            System.Diagnostics.Process.Start(url1)

            ' Reached only if starting the browser did not throw, so a failed open leaves the link
            ' unvisited.
            e.Link.Visited = True

        Catch ex As System.Exception

            System.Windows.Forms.MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub PedidoCelular_LinkLabel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles PedidoCelular_LinkLabel.LinkClicked
        Try

            System.Diagnostics.Process.Start(url2)

            e.Link.Visited = True

        Catch ex As System.Exception

            System.Windows.Forms.MessageBox.Show(ex.Message)

        End Try
    End Sub
End Class
