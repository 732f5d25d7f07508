''' <summary>
''' Downloads a file from a URL into a folder while showing progress, then closes with DialogResult
''' OK or No. Callers set the write-only properties before the form is shown. The Shown handler
''' creates the folder (only when the download type is 0), joins folder and file name, and starts an
''' asynchronous WebClient download. Progress events move the progress bar, and the completion
''' callback detaches both handlers, judges success and closes the form.
''' </summary>
Public Class frmDownloadFile

    ''' <summary>
    ''' Type 0 makes the Shown handler create the folder first; types 0 and 3 also show a finish
    ''' message.
    ''' </summary>
    Private _tipodownload As Integer = 0
    ''' <summary>
    ''' Starts True and is cleared only by a start failure or by a download error or cancellation.
    ''' </summary>
    Private _download_Ok As Boolean = True
    Private web_cli As Net.WebClient
    'Variaveis
    Private txtURL As String = String.Empty
    Private txtPath As String = String.Empty
    Private txtFile As String = String.Empty

    Public WriteOnly Property TipoDownload() As Integer
        Set(ByVal value As Integer)
            _tipodownload = value
        End Set
    End Property

    Public WriteOnly Property End_URL() As String
        Set(ByVal value As String)
            txtURL = value
            URL_Label.Text = value
        End Set
    End Property

    Public WriteOnly Property ArquivoSalvar() As String
        Set(ByVal value As String)
            txtFile = value
        End Set
    End Property

    Public WriteOnly Property PastaSalvar() As String
        Set(ByVal value As String)
            txtPath = value
            Path_Label.Text = value
        End Set
    End Property

    Private Sub frmDownloadFile_Shown(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles Me.Shown

        'Cria pasta se nao existir
        If Me._tipodownload = 0 Then
            Try
                If Not System.IO.Directory.Exists(txtPath) Then System.IO.Directory.CreateDirectory(txtPath)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Directory")
            End Try
        End If 'Fecha IF

        Me.ProgressBar1.Refresh()

        ' From here txtPath holds the full file path, which the completion callback deletes on
        ' failure; for example, "C:\Dados" and "a.zip" become "C:\Dados\a.zip".
        txtPath = txtPath & "\" & txtFile
        'Download
        Try
            web_cli = New Net.WebClient()
            ' A malformed URL makes the Uri constructor throw, so the form closes with No.
            Dim url_download As New Uri(txtURL)

            web_cli.DownloadFileAsync(url_download, txtPath)

            AddHandler web_cli.DownloadProgressChanged, _
               New System.Net.DownloadProgressChangedEventHandler _
                  (AddressOf DownloadProgressChangedCallback)

            AddHandler web_cli.DownloadFileCompleted, _
              New System.ComponentModel.AsyncCompletedEventHandler _
                 (AddressOf DownloadFileCompletedCallback)

        Catch ex As Exception
            _download_Ok = False
            MessageBox.Show(ex.Message, "Download")
            Me.DialogResult = DialogResult.No
            Me.Close()
        End Try

    End Sub 'Fecha função

    Private Sub DownloadProgressChangedCallback(ByVal sender As Object, _
      ByVal e As System.Net.DownloadProgressChangedEventArgs)

        ' ProgressPercentage runs 0 to 100, matching the bar's default range.
        ProgressBar1.Value = e.ProgressPercentage

    End Sub

    Private Sub DownloadFileCompletedCallback(ByVal sender As Object, _
      ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

        ' VB removes the handler that matches the same target method, even though a new delegate
        ' is built.
        RemoveHandler web_cli.DownloadProgressChanged, _
           New System.Net.DownloadProgressChangedEventHandler _
              (AddressOf DownloadProgressChangedCallback)

        RemoveHandler web_cli.DownloadFileCompleted, _
           New System.ComponentModel.AsyncCompletedEventHandler _
              (AddressOf DownloadFileCompletedCallback)
        If e.Error IsNot Nothing OrElse e.Cancelled Then _download_Ok = False
        Dim msg As String
        If _download_Ok = True Then
            Me.DialogResult = DialogResult.OK
            ' Other types close silently.
            If Me._tipodownload = 0 OrElse Me._tipodownload = 3 Then
                msg = "Download finish!"
                MessageBox.Show(msg, "download file")
            End If
        Else
            ' WebClient leaves the file it created empty when the download fails; an empty language
            ' library would later count as present (ArquivoIdiomaExiste), so it goes.
            System.IO.File.Delete(txtPath)
            Me.DialogResult = DialogResult.No

        End If

        ' The caller reads DialogResult after the form closes.
        Me.Close()
    End Sub
End Class
