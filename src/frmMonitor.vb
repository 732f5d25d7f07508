' A small window that restores its saved size and position on load but never reopens maximized. It
' keeps a minimum height and saves its geometry when closed. Escape or F10 closes it.
Option Explicit On
Public Class frmMonitor

    ''' <summary>
    ''' Default geometry. The same array is passed to LerConfigForm on load and to SalvaConfigForm
    ''' on close.
    ''' </summary>
    Dim maDimensaoForm() As Integer = {50, 50, 389, 651}

    Private Sub Formulario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LerConfigForm(Me, maDimensaoForm, False, True, False, Nothing, False)
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub Formulario_Resize() Handles Me.Resize
        ' The clamp is skipped while minimized, so it does not fight the minimize. In any other
        ' state a height below 351 is forced back to 351.
        If Me.WindowState <> FormWindowState.Minimized Then
            If Me.Height < 351 Then
                Me.Height = 351
            End If
        End If
    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SalvaConfigForm(Me, maDimensaoForm, Nothing)
        Me.Dispose()
    End Sub

    Private Sub Formulario_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode.Equals(System.Windows.Forms.Keys.Escape) OrElse e.KeyCode.Equals(System.Windows.Forms.Keys.F10) Then
            Me.Close()
        End If
    End Sub

End Class
