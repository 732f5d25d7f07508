' Drives the language menu of the main MDI form: it marks the item for the active language and
' switches the UI culture when another item is chosen. A non-Portuguese choice first looks for
' that language's resource file in a subfolder of the program folder. If the file is there, the
' handler stores the code in m_Inicial.gs_language, applies it through TrocaIdioma, checks the
' item and calls VerificaIdiomaCorreto, which falls back to pt-BR and deletes the file when the
' clicked item's text does not match the expected language name. If the file is absent, the user
' may download it, and a successful download re-clicks the item so the same handler runs again.
Imports System.Windows.Forms

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

#Region "Opcoes_do_Menu_Idioma"

    ''' <summary>
    ''' "en" and "en-US" match exactly, and other codes are cut to two letters. So "pt-PT" checks
    ''' Portuguese and "en-GB" checks English, while an unknown code such as "fr-FR" checks English
    ''' and rewrites gs_language to "en". Empty or Nothing selects Portuguese.
    ''' </summary>
    Private Sub AjustaMenuIdioma(ByVal idioma As String)
        Dim tsm As ToolStripMenuItem = Nothing

        Select Case idioma
            Case "en"
                tsm = Me.Ingles_ToolStripMenuItem
            Case "en-US"
                tsm = Me.Ingles_US_ToolStripMenuItem
            Case Else
                ' A one-letter code is not cut and falls to the English default.
                If idioma IsNot Nothing AndAlso idioma.Length >= 2 Then idioma = idioma.Substring(0, 2).Trim()
                Select Case idioma
                    Case "pt", String.Empty, Nothing
                        tsm = Me.Portugues_ToolStripMenuItem
                    Case "es"
                        tsm = Me.Espanhol_ToolStripMenuItem
                    Case "en"
                        tsm = Me.Ingles_ToolStripMenuItem
                    Case Else
                        tsm = Me.Ingles_ToolStripMenuItem
                        m_Inicial.gs_language = "en"
                End Select
        End Select

        Call TiraCheckedMenus(tsm)
    End Sub

    ''' <summary>
    ''' Unchecks all four items, then checks sender. Sender must be a ToolStripMenuItem or Nothing,
    ''' since DirectCast fails for any other type.
    ''' </summary>
    Private Sub TiraCheckedMenus(ByVal sender As Object)
        Me.Portugues_ToolStripMenuItem.Checked = False
        Me.Espanhol_ToolStripMenuItem.Checked = False
        Me.Ingles_ToolStripMenuItem.Checked = False
        Me.Ingles_US_ToolStripMenuItem.Checked = False

        If Not sender Is Nothing Then
            DirectCast(sender, ToolStripMenuItem).Checked = True
        End If
    End Sub

    Private Sub Portugues_ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Portugues_ToolStripMenuItem.Click
        ' Clicking the item that is already checked does nothing. Portuguese needs no
        ' resource-file check, unlike the other items.
        If Me.Portugues_ToolStripMenuItem.Checked = True Then Exit Sub
        ' Abre o idioma no BR
        Me.Portugues_ToolStripMenuItem.Checked = Not Me.Portugues_ToolStripMenuItem.Checked
        m_Inicial.gs_language = "pt-BR"

        Call TiraCheckedMenus(sender)
        Call TrocaIdioma(m_Inicial.gs_language)

        bHouveAltMenuIdioma = True
    End Sub

    Private Sub Espanhol_ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Espanhol_ToolStripMenuItem.Click
        If Me.Espanhol_ToolStripMenuItem.Checked = True Then Exit Sub

        Dim path As String = String.Empty

        ' path receives the expected resource file location whether or not the file exists, and is
        ' passed on to the download or to the check.
        If Me.ArquivoIdiomaExiste("es", path) Then
            m_Inicial.gs_language = "es"
            ' TrocaIdioma runs before VerificaIdiomaCorreto, so the check reads the clicked item's
            ' text after the switch.
            Call TrocaIdioma(m_Inicial.gs_language)
            Call TiraCheckedMenus(sender)

            bHouveAltMenuIdioma = True
            Call VerificaIdiomaCorreto(path, sender)
        Else
            Me.DecideBaixarIdioma("La biblioteca del idioma español no se ha encontrado, desea bajarla?", "Dll idioma", "es", path, sender)
        End If
    End Sub

    Private Sub Ingles_ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ingles_ToolStripMenuItem.Click
        If Me.Ingles_ToolStripMenuItem.Checked = True Then Exit Sub

        Dim path As String = String.Empty

        If Me.ArquivoIdiomaExiste("en", path) Then
            m_Inicial.gs_language = "en"
            Call TrocaIdioma((m_Inicial.gs_language))
            Call TiraCheckedMenus(sender)

            bHouveAltMenuIdioma = True
            Call VerificaIdiomaCorreto(path, sender)
        Else
            Me.DecideBaixarIdioma("The English language library was not found, you want to download it?", "Dll language", "en", path, sender)
        End If
    End Sub

    Private Sub EnglishUS_ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ingles_US_ToolStripMenuItem.Click
        If Me.Ingles_US_ToolStripMenuItem.Checked = True Then Exit Sub

        Dim path As String = String.Empty

        ' Checks the "en" folder, because English and English US share one resource file; a
        ' download also goes there.
        If Me.ArquivoIdiomaExiste("en", path) Then
            m_Inicial.gs_language = "en-US"
            Call TrocaIdioma((m_Inicial.gs_language))
            Call TiraCheckedMenus(sender)

            bHouveAltMenuIdioma = True
            Call VerificaIdiomaCorreto(path, sender)
        Else
            Me.DecideBaixarIdioma("The English language library was not found, you want to download it?", "Dll language", "en", path, sender)
        End If
    End Sub

    ''' <summary>
    ''' Reapplies the culture only when the requested code differs from the current UI culture, for
    ''' example "es" while "pt-BR" is active. The help file is reassigned in every case.
    ''' </summary>
    Private Sub TrocaIdioma(ByVal language As String)
        Dim idioma_ativo As String = Cultura.GetCurrentUICulture
        If Not language.Equals(idioma_ativo) Then
            Cultura.AtribuiCorrenteIdioma(language)
            Call Cultura.ChangeLanguageMenu(Me.GetType, Me.MenuStrip)
            Call Cultura.ChangeLanguageToolStripButton(Me.GetType, Me.ToolStrip)

            Me.Refresh()
            Call Me.ShowMeTextMdiParent()
            If Me.StatusStrip.Visible Then Call Me.ConfiguraStatusStrip()
        End If

        Call AtribuiHelpFile(language)
    End Sub

    Private Sub AtribuiHelpFile(ByVal language As String)
        ' Needs at least two characters; a shorter code throws ArgumentOutOfRangeException.
        ' "en-US" and "en" both give "Comanda-en.chm" in the program folder.
        Dim idioma As String = language.Substring(0, 2)

        Dim arq_help As String = String.Format("Comanda-{0}.chm", idioma)

        m_Inicial.gsHelpFile = Oper_Diversas.AddPath(My.Application.Info.DirectoryPath, arq_help)
        Me.HelpProvider1.HelpNamespace = m_Inicial.gsHelpFile
    End Sub

    ''' <summary>
    ''' Returns whether &lt;program folder&gt;\&lt;xx&gt;\FILE_RESOURCE exists and leaves that path
    ''' in path. Only "es" maps to its own folder; every other code, including "en-US", maps to
    ''' "\en\".
    ''' </summary>
    Private Function ArquivoIdiomaExiste(ByVal idioma As String, Optional ByRef path As String = "") As Boolean
        path = My.Application.Info.DirectoryPath

        Select Case idioma
            Case "es"
                path &= "\es\"
            Case "en"
                path &= "\en\"
            Case "en-US"
                path &= "\en\"
            Case Else
                path &= "\en\"
        End Select

        path &= FILE_RESOURCE

        Return System.IO.File.Exists(path)
    End Function

    ''' <summary>
    ''' Only a Yes answer starts the download, and No is the default button. pastafinal names the
    ''' language folder both in the URL and on disk.
    ''' </summary>
    Private Sub DecideBaixarIdioma(ByVal texto As String, ByVal titulo As String, ByVal pastafinal As String, ByVal pathfile As String, ByVal sender As Object)
        Dim dr As DialogResult = MessageBox.Show(texto, titulo, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If dr <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Call Me.BaixarIdioma(pathfile, pastafinal, sender)
    End Sub

    Private Sub BaixarIdioma(ByVal pathfile As String, ByVal pastafinal As String, ByVal sender As Object)
        ' Realiza o download...
        Dim versao As String = My.Application.Info.Version.ToString()
        versao = "Comanda_" & versao.Replace(".", "_")
        Dim url As String = "https://{0}/vbnet/Application Files/{1}/{2}/{3}"
        url = String.Format(url, "www.softvendor.example", versao, pastafinal, FILE_RESOURCE)

        Dim frm As New frmDownloadFile()

        frm.TipoDownload = 0
        frm.End_URL = url

        ' Removing the file name from pathfile leaves the local folder to save into.
        frm.PastaSalvar = pathfile.Replace("\" & FILE_RESOURCE, String.Empty)
        frm.ArquivoSalvar = FILE_RESOURCE

        Dim result As DialogResult = frm.ShowDialog()
        frm.Dispose()

        ' The item is still unchecked, so PerformClick passes the Exit Sub guard and reruns its
        ' handler, which now finds the file and applies the language.
        If result.Equals(DialogResult.OK) Then
            Dim tsm As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            tsm.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Compares the clicked item's text, with "&amp;" access-key markers removed, against the name
    ''' expected for gs_language. On a mismatch it warns, reverts to pt-BR with Portuguese checked,
    ''' and deletes the file ArquivoIdiomaExiste locates for the rejected code; for "en-US" that is
    ''' the shared "\en\" file.
    ''' </summary>
    Private Sub VerificaIdiomaCorreto(ByVal pathfile As String, ByVal sender As Object)
        Dim tsm As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim idioma_sel As String = "Português-BR"
        Dim texto_aviso As String = "dll de idiomas"
        Dim caption_aviso As String = "A dll de idioma não está correta. Favor informar ao administrador do sistema."

        Select Case m_Inicial.gs_language
            Case "es"
                idioma_sel = "Español"
                texto_aviso = "La biblioteca de idiomas no coincide. Por favor, informe al administrador del sistema."
                caption_aviso = "dll idiomas"
            Case "en"
                idioma_sel = "English"
                texto_aviso = "The language library does not match. Please inform the system administrator."
                caption_aviso = "dll language"
            Case "en-US"
                idioma_sel = "English US"
                texto_aviso = "The language library does not match. Please inform the system administrator."
                caption_aviso = "dll language"
        End Select

        Dim idioma_atual As String = tsm.Text.Replace("&", String.Empty)
        If Not idioma_atual.Equals(idioma_sel) Then
            MessageBox.Show(texto_aviso, caption_aviso)

            Dim idioma_delete As String = m_Inicial.gs_language

            m_Inicial.gs_language = "pt-BR"
            tsm = Portugues_ToolStripMenuItem

            Call TrocaIdioma(m_Inicial.gs_language)
            Call TiraCheckedMenus(tsm)

            Dim pathdelete As String = String.Empty
            If Me.ArquivoIdiomaExiste((idioma_delete), pathdelete) Then
                Try
                    System.IO.File.Delete(pathdelete)
                Catch ex As Exception
                    ' A failed delete is only reported in a message box; the language has already
                    ' been set back to pt-BR.
                    MessageBox.Show(ex.Message, "Delete File")
                End Try
            End If
        End If
    End Sub

#End Region

End Class
