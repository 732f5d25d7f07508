''' <summary>
''' Caixa de mensagem que se fecha sozinha depois de alguns segundos, respondendo com o primeiro botão.
''' </summary>
Public Class MsgBoxTimer

    ''' <summary>
    ''' Com True, a tecla Esc também fecha a mensagem (resposta Cancel).
    ''' </summary>
    Public Property OpcaoEsc() As Boolean = False

    Public Function MsgBox(ByVal Texto As String, ByVal Titulo As String, ByVal Segundos As Integer, _
                           ByVal Botoes As MessageBoxButtons, ByVal Icone As MessageBoxIcon) As Windows.Forms.DialogResult
        ' Using disposes the form, the panel and the timer once ShowDialog returns, so each call
        ' builds a fresh dialog.
        Using frm As New Form, painel As New FlowLayoutPanel, relogio As New Timer
            frm.Text = Titulo
            frm.FormBorderStyle = FormBorderStyle.FixedDialog
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.MinimizeBox = False
            frm.MaximizeBox = False
            frm.ShowInTaskbar = False
            frm.AutoSize = True
            frm.AutoSizeMode = AutoSizeMode.GrowAndShrink
            ' KeyPreview lets the form's KeyDown handler see Esc even while a button has focus.
            frm.KeyPreview = True
            Dim figura As Icon = IconeSistema(Icone)
            If figura IsNot Nothing Then
                frm.Controls.Add(New PictureBox With {.Image = figura.ToBitmap, .SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(12, 12)})
            End If
            ' The label starts at x=60, clear of the icon, and wraps its text at 420 pixels wide.
            frm.Controls.Add(New Label With {.Text = Texto, .AutoSize = True, .MaximumSize = New Size(420, 0), .Location = New Point(60, 16)})
            painel.FlowDirection = FlowDirection.RightToLeft
            painel.AutoSize = True
            painel.Dock = DockStyle.Bottom
            ' Adding the answers in reverse to a right-to-left panel shows them in their original
            ' order. For YesNo, No is added first at the right, then Yes to its left. The last
            ' button added is the first answer, so it becomes AcceptButton and Enter gives the
            ' same answer as the timeout.
            For Each resposta As Windows.Forms.DialogResult In Respostas(Botoes).Reverse
                ' The caption is the enum name, such as "Yes" or "Retry".
                Dim botao As New Button With {.Text = resposta.ToString, .DialogResult = resposta}
                painel.Controls.Add(botao)
                frm.AcceptButton = botao
            Next
            frm.Controls.Add(painel)
            ' The first answer is the timeout answer. For example, YesNoCancel times out as Yes.
            Dim padrao As Windows.Forms.DialogResult = Respostas(Botoes)(0)
            AddHandler relogio.Tick, Sub()
                                         relogio.Stop()
                                         ' Setting DialogResult closes the modal form, so
                                         ' ShowDialog returns padrao.
                                         frm.DialogResult = padrao
                                     End Sub
            AddHandler frm.KeyDown, Sub(sender As Object, e As KeyEventArgs)
                                        ' No CancelButton is set, so with OpcaoEsc False the Esc
                                        ' key does nothing.
                                        If OpcaoEsc AndAlso e.KeyCode = Keys.Escape Then frm.DialogResult = Windows.Forms.DialogResult.Cancel
                                    End Sub
            ' Zero or negative seconds become 1 second. For example, Segundos = 5 gives 5000 ms.
            relogio.Interval = Math.Max(1, Segundos) * 1000
            relogio.Start()
            Return frm.ShowDialog()
        End Using
    End Function

    Private Shared Function Respostas(ByVal Botoes As MessageBoxButtons) As Windows.Forms.DialogResult()
        Select Case Botoes
            Case MessageBoxButtons.OKCancel : Return {Windows.Forms.DialogResult.OK, Windows.Forms.DialogResult.Cancel}
            Case MessageBoxButtons.YesNo : Return {Windows.Forms.DialogResult.Yes, Windows.Forms.DialogResult.No}
            Case MessageBoxButtons.YesNoCancel : Return {Windows.Forms.DialogResult.Yes, Windows.Forms.DialogResult.No, Windows.Forms.DialogResult.Cancel}
            Case MessageBoxButtons.RetryCancel : Return {Windows.Forms.DialogResult.Retry, Windows.Forms.DialogResult.Cancel}
            Case MessageBoxButtons.AbortRetryIgnore : Return {Windows.Forms.DialogResult.Abort, Windows.Forms.DialogResult.Retry, Windows.Forms.DialogResult.Ignore}
            ' OK and any other value fall here and give a single OK button.
            Case Else : Return {Windows.Forms.DialogResult.OK}
        End Select
    End Function

    Private Shared Function IconeSistema(ByVal Icone As MessageBoxIcon) As Icon
        Select Case Icone
            Case MessageBoxIcon.Information : Return SystemIcons.Information
            Case MessageBoxIcon.Warning : Return SystemIcons.Warning
            Case MessageBoxIcon.Error : Return SystemIcons.Error
            Case MessageBoxIcon.Question : Return SystemIcons.Question
            ' MessageBoxIcon.None gets Nothing, so the form adds no picture.
            Case Else : Return Nothing
        End Select
    End Function

End Class
