' This form copies the current Access database file to a dated backup and restores a chosen backup
' over a database file, both through DBBackup. On load it reads the database name and the last
' backup path from the application config, then proposes a new backup name in that backup's folder
' with today's date. A successful backup stores its path in the config under the database name, so
' the next load offers it as the file to restore. Restore is refused while gidNivel is above zero
' and passes the two fields below to DBBackup.Restaura.
Option Explicit On

Imports System.Math
Public Class frmBackup
    ''' <summary>
    ''' These two values are used only as the last two arguments of Restaura, so the defaults apply
    ''' unless a caller sets the write-only properties before restore is clicked.
    ''' </summary>
    Private m_StrSqlIdDB As String = "SELECT NomeBanco FROM Parametros WHERE Id=1"
    Private m_IdentBanco As String = "DB_Comanda.MDB"

    ''' <summary>
    ''' Neither property has a getter; setting it replaces the query text sent to Restaura on the
    ''' next restore.
    ''' </summary>
    Public WriteOnly Property StringSqlIdentBanco() As String
        Set(ByVal value As String)
            m_StrSqlIdDB = value
        End Set
    End Property
    Public WriteOnly Property IdentificaçãoBancoDados() As String
        Set(ByVal value As String)
            m_IdentBanco = value
        End Set
    End Property

    ''' <summary>
    ''' The load handler fills BancoDados, ArquivoBackup, RestaurarComo and BackupSalvar in that
    ''' order, because each later field is built from an earlier one.
    ''' </summary>
    Private Sub frmBackupOutros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Call CentraFormulario(Me, MDIParent1)

            If Me.WindowState = FormWindowState.Maximized Then
                Me.WindowState = FormWindowState.Normal
            End If
            '.....para a tela de copiar dados
            '........configura diretorios iniciais para backup
            '........Espera-se o nome do BD = "DB_Comanda.mdb",caso BD diferente
            '............foi guardado em arq.config( Obs: nao alterar manualmente aqui).
            Dim pIndicePromeiroPonto As Integer
            Dim sExtDB As String
            Dim sPastaDB As String

            ' This default Backup folder under the database folder is used only when the saved
            ' backup path has no backslash.
            sPastaDB = AddPath(gsPastaBancoDados, "\Backup\")

            '....BD-arq.config p/ backup corrente
            Me.BancoDados.Text = AppConfigTrab.LerAppConfig( _
                                                    "DataBase", _
                                                    "bancodados", _
                                                    "DB_Comanda.MDB", _
                                                    True, _
                                                    "")
            '.....arq.config p/ backupSalvar
            Me.ArquivoBackup.Text = AppConfigTrab.LerAppConfig( _
                                                    "Backup", _
                                                    Me.BancoDados.Text, _
                                                    Me.BackupSalvar.Text, _
                                                    True, _
                                                    "")

            '.....backup-restauracao
            Me.RestaurarComo.Text = Me.BancoDados.Text

            '........verifica Pasta e divide em Pasta + NomeArq
            '............BackupSalvar = sPasta & sNomeArq & sExtArq
            Dim sNomeBackup As String
            ' The folder of the last saved backup, including its trailing backslash, replaces the
            ' default folder. For example, C:\Dados\Backup\old.mdb gives C:\Dados\Backup\.
            pIndicePromeiroPonto = ArquivoBackup.Text.LastIndexOf("\"c)
            If pIndicePromeiroPonto > -1 Then
                sPastaDB = ArquivoBackup.Text.Substring(0, pIndicePromeiroPonto + 1)
            End If

            ' sExtDB is an underscore, the date as yyyyMMdd and a dot, ready to be placed before
            ' the extension.
            sExtDB = "_" & Today.ToString("yyyyMMdd") & "."
            pIndicePromeiroPonto = BancoDados.Text.LastIndexOf("."c)
            If pIndicePromeiroPonto > -1 Then
                ' The last dot is swapped for "_yyyyMMdd.", which puts the date stamp before the
                ' extension. For example, DB_Comanda.MDB becomes DB_Comanda_yyyyMMdd.MDB.
                sNomeBackup = (BancoDados.Text.Substring(0, pIndicePromeiroPonto) & sExtDB & BancoDados.Text.Substring(pIndicePromeiroPonto + 1)).Trim
            Else
                ' A name without a dot gets the stamp plus a BAK extension, so DB becomes
                ' DB_yyyyMMdd.BAK.
                sNomeBackup = BancoDados.Text.Trim & sExtDB & "BAK"
            End If

            Me.BackupSalvar.Text = AddPath(sPastaDB, sNomeBackup)

        Catch ex As Exception
            ' An error stops the handler and shows its message, leaving any fields not yet filled
            ' unchanged.
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Copia_de_Seguranca)
        Exit Sub
    End Sub


    Private Sub cmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackup.Click
        ' The backup needs both a database name and a target file; an empty field gets focus and
        ' nothing is copied.
        If Me.BancoDados.Text.Trim.Length = 0 Then
            MessageBox.Show(My.Resources.F06_MSG_NECESS_NOME_DATABASE, My.Resources.F06_TIT_AVISO, MessageBoxButtons.OK)
            Me.BancoDados.Focus()
            Exit Sub
        End If
        If Me.BackupSalvar.Text.Trim.Length = 0 Then
            MessageBox.Show(My.Resources.F06_MSG_ESPEC_ARQ_BACKUP, My.Resources.F06_TIT_AVISO, MessageBoxButtons.OK)
            Me.BackupSalvar.Focus()
            Exit Sub
        End If
        SelecionaBackup()
    End Sub
    Private Sub cmdRestaurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestaurar.Click
        ' Restore is refused for any gidNivel above zero before the fields are checked;
        ' ArquivoBackup is checked before RestaurarComo.
        If gidNivel > 0 Then
            MessageBox.Show(My.Resources.F06_MSG_DIREITO_ADMINISTRADOR, My.Resources.F06_TIT_RESTAURAR)
            Exit Sub
        ElseIf Me.ArquivoBackup.Text.Trim.Length = 0 Then
            Dim sMsg As String = My.Resources.F06_MSG_ESPEC_ARQ_BACKUP
            MessageBox.Show(sMsg, My.Resources.F06_TIT_AVISO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ArquivoBackup.Focus()
            Exit Sub
        ElseIf Me.RestaurarComo.Text.Trim.Length = 0 Then
            Dim sMsg As String = My.Resources.F06_MSG_ESPEC_ARQ_RESTAURAR
            MessageBox.Show(sMsg, My.Resources.F06_TIT_AVISO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.RestaurarComo.Focus()
            Exit Sub
        End If
        SelecionaRestaura()
    End Sub

    Private Sub cmdFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The target folder is created if needed, the fields are trimmed, and DBBackup.Backup copies
    ''' the file; config and success message depend on its result.
    ''' </summary>
    Private Sub SelecionaBackup()
        '........pasta de BancoDados
        Dim path As String

        ' BackupSalvar must contain a backslash. Otherwise LastIndexOf gives -1 and Substring throws;
        ' that error, like a folder that cannot be created, is shown and no backup is made.
        ' The folder is taken before the trim below, so surrounding spaces stay in it.
        Try
            path = Me.BackupSalvar.Text.Substring(0, Me.BackupSalvar.Text.LastIndexOf("\"c))
            If Not System.IO.Directory.Exists(path) Then
                System.IO.Directory.CreateDirectory(path)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        Dim arquivoABackupar As String
        Dim arquivoNovoBackup As String

        ' The trimmed text is written back into the fields, so the value saved to the config below
        ' matches the one used for the copy.
        Me.BancoDados.Text = Me.BancoDados.Text.Trim
        Me.BackupSalvar.Text = Me.BackupSalvar.Text.Trim

        ' The source is always resolved inside gsPastaBancoDados, while the target is the full
        ' path in BackupSalvar.
        arquivoABackupar = AddPath(gsPastaBancoDados, Me.BancoDados.Text)
        arquivoNovoBackup = Me.BackupSalvar.Text

        Dim resp As Boolean = False
        Dim oDBBackup = New DBBackup
        resp = oDBBackup.Backup(arquivoABackupar, arquivoNovoBackup)
        ' The config is saved only when Backup returns True, keyed by database name with the
        ' backup path as value; the next load reads this entry into ArquivoBackup.
        If resp Then
            '....Salva nome base como corrente e backup como item do AppConfig
            Call AppConfigTrab.SalvaAppConfig("Backup", Me.BancoDados.Text, Me.BackupSalvar.Text, True, "")

            MessageBox.Show(My.Resources.F06_MSG_BACKUP_SUCESSO, My.Resources.F06_TIT_BACKUP, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Unlike the backup, no folder is checked or created here; any checks are left to Restaura.
    ''' </summary>
    Private Sub SelecionaRestaura()
        Me.RestaurarComo.Text = Me.RestaurarComo.Text.Trim
        Me.ArquivoBackup.Text = Me.ArquivoBackup.Text.Trim

        Dim resp As Boolean = False
        Dim BkpARestaurar As String
        Dim ArquivoOrigem As String

        ' The database to overwrite is resolved inside gsPastaBancoDados; the backup source is
        ' taken as the full path typed or picked.
        BkpARestaurar = AddPath(gsPastaBancoDados, Me.RestaurarComo.Text)
        ArquivoOrigem = Me.ArquivoBackup.Text

        Dim oDBBackup = New DBBackup
        ' The backup file is passed first and the database to replace second, the reverse of the
        ' Backup call.
        resp = oDBBackup.Restaura(ArquivoOrigem, BkpARestaurar, m_StrSqlIdDB, m_IdentBanco)
        If resp Then
            MessageBox.Show(My.Resources.F06_MSG_RESTORE_SUCESSO, My.Resources.F06_TIT_RESTAURACAO, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub SelecDiretorio_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelecDiretorio.Click
        ' Any error while setting up or showing the dialog is ignored, and BackupSalvar keeps its
        ' text.
        On Error Resume Next
        Dim SaveFileDialog1 = New SaveFileDialog

        With SaveFileDialog1
            .Title = My.Resources.F06_TIT_SELEC_DIRETORIO
            .InitialDirectory = AddPath(gsPastaBancoDados, "\Backup\")
            .FileName = BackupSalvar.Text
            .CheckPathExists = True
            .CheckFileExists = False
            ' With both settings off, a new or an existing file name can be picked without a
            ' prompt; the file is only written when backup is clicked.
            .OverwritePrompt = False
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                BackupSalvar.Text = .FileName
                Me.cmdBackup.Focus()
            End If
        End With
    End Sub
    Private Sub SelecBackup_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelecBackup.Click
        ' Errors here are ignored as well, so a failed dialog leaves ArquivoBackup unchanged.
        On Error Resume Next
        Dim OpenFileDialog1 = New OpenFileDialog

        With OpenFileDialog1
            .Title = My.Resources.F06_TIT_SELEC_BACKUP
            ' This joins the folder and "\Backup\" directly, unlike the save dialog, which builds
            ' it with AddPath.
            .InitialDirectory = gsPastaBancoDados & "\Backup\"
            ' Only .mdb files are listed, so backups named with the BAK extension above do not
            ' appear in this dialog.
            .Filter = "Backup files (*.mdb)|*.mdb"
            .FileName = Me.ArquivoBackup.Text
            .ShowReadOnly = False
            .CheckFileExists = True
            .CheckPathExists = True
            .DefaultExt = ".MDB"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ArquivoBackup.Text = .FileName
            End If
        End With
    End Sub

End Class
