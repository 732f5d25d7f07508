' Copies an Access database file to a backup location, and copies a backup back over a working
' database, reporting each outcome through message boxes instead of throwing. Backup retries its
' copy through a label after the user agrees to create the missing folder or to overwrite an
' existing file. Restaura first calls BancodoAcess, which opens the backup through Jet OLE DB and
' checks that an identifying query returns the expected database name, then renames any existing
' target before copying. Both public methods show a wait cursor during the copy and return True
' only when the copy completes.
Option Strict On
Option Explicit On 

Imports System.Windows.Forms
Imports System.Data.OleDb
Public Class DBBackup
    Private msPastaBanco As String
  
    Public Sub New()
        msPastaBanco = m_Inicial.gsPastaBancoDados
    End Sub
    Public WriteOnly Property PastaBancoDados() As String
        Set(ByVal value As String)
            msPastaBanco = value
        End Set
    End Property
    Public Function Backup(ByVal BancoDados As String, ByVal BackupSalvar As String) As Boolean

        Dim blnOk As Boolean = False
        ' Starts False, so the first copy fails if the target exists; it becomes True only after
        ' the user agrees to overwrite, and it stays True for any later retry.
        Dim blnOver As Boolean = False

' Retry target for both GoTo statements below; each retry reruns the whole Try block with the
' updated blnOver or the newly created folder.
OverWriteBak:
        Try
            Cursor.Current = Cursors.WaitCursor
            System.IO.File.Copy(BancoDados, BackupSalvar, blnOver)
            Cursor.Current = Cursors.Default
            blnOk = True
        Catch Fileerr As Exception
            Cursor.Current = Cursors.Default
            ' Errors are told apart by the Err.Number the runtime maps from the caught exception;
            ' 76 is handled as a missing destination folder.
            If Err.Number = 76 Then
                If MessageBox.Show(My.Resources.C06_MSG_PASTA_NAO_EXISTE, "Backup", MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Try
                        Err.Clear()
                        ' Folder part of the destination, up to its last backslash; a path with no
                        ' backslash makes Substring throw, and the inner Catch shows that message.
                        Dim lNomeDir As String = BackupSalvar.Substring(0, BackupSalvar.LastIndexOf(Chr(92)))
                        System.IO.Directory.CreateDirectory(lNomeDir)
                        GoTo OverWriteBak
                    Catch pExc As Exception
                        MessageBox.Show(pExc.Message)
                    End Try
                End If
            ElseIf Err.Number = 52 Then
                MessageBox.Show(My.Resources.C06_MSG_ERRO_NOME_CAMINHO, "Backup", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf Err.Number = 53 Then
                MessageBox.Show(My.Resources.C06_MSG_ARQUIVO_NAO_ENCONTRADO & vbLf & BancoDados, "Backup", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf Err.Number = 57 Then
                ' 57 is handled as an existing destination file; answering No leaves blnOk False.
                If MessageBox.Show(My.Resources.C06_MSG_ARQUIVO_JA_EXISTE, "Backup", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    blnOver = True
                    GoTo OverWriteBak
                End If
            ElseIf Err.Number = 70 Then
                'Permissão negada
                MessageBox.Show(My.Resources.F20_TIT_PERMISSAO_NEGADA, "Backup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Any other error shows its number and description.
                MessageBox.Show(CStr(Err.Number) & "  " & Err.Description, "Backup", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
        Return blnOk
    End Function
    Public Function Restaura(ByVal ArquivoBackup As String, ByVal RestaurarComo As String, ByVal strSqlIdentBco As String, _
                             ByVal IdentificaBanco As String) As Boolean
        ' Every early Exit Function below returns this False.
        Restaura = False
        If System.IO.File.Exists(ArquivoBackup) Then
            ' The backup is opened and checked before anything is renamed, so a file that fails
            ' the check leaves the current database in place.
            If Not BancodoAcess(ArquivoBackup, strSqlIdentBco, IdentificaBanco) Then
                Exit Function
            End If
            If System.IO.File.Exists(RestaurarComo) Then
                If MessageBox.Show(My.Resources.C06_MSG_DB_JA_EXISTE_VOU_RENOMEAR, My.Resources.F06_TIT_RESTAURACAO, _
                              MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> _
                                                                    Windows.Forms.DialogResult.OK Then
                    Exit Function
                Else
                    ' The existing database is renamed with a BK marker first, so the CopyFile
                    ' below, which does not overwrite, finds no file at the target; a failed
                    ' rename aborts the restore.
                    If Not RenameDB.Renomear(RestaurarComo, "BK") Then Exit Function
                End If
            End If

        Else
            MessageBox.Show(My.Resources.C06_MSG_ARQ_COPIA_NAO_LOCALIZADO, My.Resources.F06_TIT_RESTAURACAO, _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            My.Computer.FileSystem.CopyFile(ArquivoBackup, RestaurarComo)
            Cursor.Current = Cursors.Default
            Restaura = True
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, My.Resources.F06_TIT_RESTAURACAO, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Function
    Private Function BancodoAcess(ByVal BancoDados As String, ByVal strSqlId As String, ByVal IdentBanco As String) As Boolean
        Dim cn As OleDbConnection
        Dim ConnectionString As String
        Dim MsgRet As String = ""
        Dim bOk As Boolean
        Dim objEncrip As New Encryptação
        Dim LSenha As String = ""
        ' The configured password is decrypted; an "admin" or empty result is replaced by the
        ' default.
        LSenha = objEncrip.DesEncrypta(AppConfigTrab.LerAppConfig("DataBase", "senha", "<DB_PASSWORD>", True, ""), "<ENCRYPTION_KEY>")
        If LSenha = "admin" Or LSenha = String.Empty Then
            LSenha = "<DB_PASSWORD>"
        End If
        ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & BancoDados & _
                           ";Jet OLEDB:Database Password=" & LSenha & ";"
        cn = Nothing
        MsgRet = ""
        bOk = False
        Try
            cn = New OleDbConnection(ConnectionString)
            Call cn.Open()
            Dim dr As OleDbDataReader
            If cn.State = ConnectionState.Open Then
                ' strSqlId must return a column named NomeBanco; only the first row is compared
                ' with IdentBanco, ignoring case, and a query with no rows leaves bOk False
                ' without a message.
                dr = GetDataReader(cn, strSqlId)

                Try
                    If dr.Read Then
                        bOk = dr("NomeBanco").ToString.ToLower = IdentBanco.ToLower
                        If Not bOk Then
                            MsgRet = My.Resources.C06_MSG_DB_NAO_E_ACCESS.Trim
                            MessageBox.Show(MsgRet, My.Resources.F02_TIT_CONF_REPARA_DB, MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        End If
                    End If

                Catch ex As Exception
                    MsgRet = My.Resources.C06_MSG_NAO_FOI_POSSIVEL_RESTAURAR
                    MessageBox.Show(MsgRet, My.Resources.C06_TIT_BANCO_INVALIDO, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    If Not dr.IsClosed Then dr.Close()
                End Try
            Else
                ' Sends an unopened connection to the outer Catch, so the user sees the restore
                ' error.
                Throw New Exception()
            End If
        Catch ex As Exception
            MsgRet = My.Resources.C06_MSG_NAO_POSSIVEL_RESTAURAR_DB_SELECIONADO & vbNewLine & _
                     vbLf & MsgRet
            MessageBox.Show(MsgRet, My.Resources.C06_TIT_ERRO_RESTAURACAO, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every path, closing and disposing the connection whether or not validation
            ' succeeded.
            If cn IsNot Nothing AndAlso cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            If cn IsNot Nothing Then cn.Dispose()
        End Try
        Return bOk
    End Function
End Class
