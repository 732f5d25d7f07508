' Runs a scheduled database copy when the current hour and weekday fall inside the schedule stored
' in row 1 of Parametros. VerificaAgenda reads that row on m_Cn, tests the hour window and the day
' mask, and passes the backup folder to ProcessarCopiaSeguranca, which copies the file under a
' dated name and stamps DataUltBackup. PastaBancoDados must be set first, because both the default
' backup folder and the source file path are built from it.
Imports Comanda.Oper_Diversas
Imports System.Data.OleDb
Imports System.IO

Public Class BackupAgendado

    Private m_Cn As OleDbConnection
    Private m_PastaBancoDados As String

    Public Sub VerificaAgenda()
        Dim strSql As String
        Dim dr As OleDbDataReader
        Dim s As String
        Dim InicialAgenda As DateTime
        Dim FinalAgenda As DateTime
        Dim HoraAtual As DateTime
        Dim Sai As Boolean
        Dim PastaBackup As String

        Try

            If Not AbreConexaoBancoDados(m_Cn, True, Nothing) Then
                Exit Sub
            End If

            strSql = "SELECT BackupAgendado, AgendaBackup, HoraIniBackup, HoraFimBackup, PastaBackup, DataUltBackup FROM Parametros WHERE Id = 1"
            dr = GetDataReader(m_Cn, strSql)

            If Not dr.IsClosed Then

                If dr.Read Then
                    If CBool(dr("BackupAgendado")) Then
                        ' É se o backup automático ativado, verifica se existe agenda para hoje

                        s = dr("AgendaBackup").ToString.Trim
                        PastaBackup = dr("PastaBackup").ToString

                        InicialAgenda = ConverteHoras(dr("HoraIniBackup"))
                        FinalAgenda = ConverteHoras(dr("HoraFimBackup"))
                        HoraAtual = TimeOfDay

                        ' verificar se está dentro do limite de hora
                        Sai = InicialAgenda = FinalAgenda
                        If Not Sai Then
                            ' A window that crosses midnight is handled by moving one bound onto
                            ' the current time. For 22:00 to 02:00, at 23:00 the end becomes 23:00
                            ' and the test passes, at 01:00 the start becomes 01:00 and passes,
                            ' and at 12:00 the start becomes 12:00 and 12:00 <= 02:00 fails.
                            If FinalAgenda < InicialAgenda Then
                                If HoraAtual >= InicialAgenda Then
                                    FinalAgenda = HoraAtual
                                Else
                                    InicialAgenda = HoraAtual
                                End If
                            End If
                            Sai = (HoraAtual >= InicialAgenda) And (HoraAtual <= FinalAgenda)
                        End If

                        If Sai Then
                            ' verificar se está dentro dos dias do backup
                            Dim Tem As Boolean = False
                            ' Position 0 of the mask set means every day; otherwise Weekday with
                            ' vbMonday gives 1 (Monday) to 7 (Sunday), so "00100000" allows
                            ' Tuesday only.
                            If s.Length < 8 Then s &= New String("0"c, 8 - s.Length)
                            If CBool(s.Substring(0, 1)) Then
                                Tem = True
                            Else
                                Tem = CBool(s.Substring(Weekday(Today, vbMonday), 1))
                            End If

                            If Tem Then
                                If PastaBackup.Trim.Length = 0 Then PastaBackup = AddPath(m_PastaBancoDados, "\Backup")
                                ' Runs while the reader is still open on m_Cn, which is closed
                                ' only after this returns.
                                ProcessarCopiaSeguranca(PastaBackup)
                            End If
                        End If
                    End If
                End If
            End If

            If Not dr.IsClosed Then
                dr.Close()
            End If

            m_Cn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "BackupAgendado.VerificaAgenda")

        Finally

        End Try

    End Sub

    Private Sub ProcessarCopiaSeguranca(ByVal pastabackup As String)
        Dim bd_encon As String
        Dim bd As String
        Dim nome_bd As String
        Dim DBBackup As DBBackup
        Dim Sucesso As Boolean
        Dim f As MsgBoxTimer

        Dim sql As String

        Try

            If Not Directory.Exists(pastabackup) Then
                Directory.CreateDirectory(pastabackup)
            End If

            ' Prepara nome do arquivo de backup
            bd_encon = AppConfigTrab.LerAppConfig("DataBase", "bancodados", "", True, "").Trim
            ' Inserts "_" and today's yyyyMMdd before the extension and keeps four characters from
            ' the last dot, so comanda.mdb becomes comanda_yyyyMMdd.mdb; a name with no dot or a
            ' shorter extension makes Substring raise, which the outer Catch reports.
            nome_bd = bd_encon.Substring(0, bd_encon.LastIndexOf("."c)) + "_" + Today.ToString("yyyyMMdd") + bd_encon.Substring(bd_encon.LastIndexOf("."c), 4)
            bd = AddPath(pastabackup, nome_bd)

            ' An existing file with today's name means today's copy was already made, so the date
            ' stamp below is skipped too.
            If File.Exists(bd) Then
                ' Não precisa fazer novamente
                Exit Sub
            End If

            Sucesso = False

            DBBackup = New DBBackup()
            Sucesso = DBBackup.Backup(AddPath(m_PastaBancoDados, bd_encon), bd)

            If Sucesso Then
                AppConfigTrab.SalvaAppConfig("Backup", bd_encon, bd, True, "")

                f = New MsgBoxTimer
                f.MsgBox(My.Resources.C02_MSG_BACKUP_AGENDADO_SUCESSO, My.Resources.C02_TIT_BACKUP_AGENDADO, 5, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                f = Nothing
            End If

            ' grava a data do ultimo backup para não fazer mais de um backup no dia.

            Try   ' técnica utilizada para o caso da varíável m_cn estar nothing

                sql = "UPDATE Parametros SET DataUltBackup = @DataUltBackup WHERE Id = 1"
                Using cm As OleDbCommand = m_Cn.CreateCommand
                    cm.CommandType = CommandType.Text
                    cm.CommandText = sql
                    CriarParametro(cm, "DataUltBackup", DbType.Date, 8, Today, Nothing)
                    cm.ExecuteNonQuery()
                End Using

            Catch ex As Exception
                MessageBox.Show(ex.Message, "BackupAgendado: salvar data último backup")
            End Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, "BackupAgendado.ProcessarCopiaSeguranca")

        End Try

    End Sub

    ''' <summary>
    ''' Values CDate cannot convert, such as a null column, become 8:00 AM instead of aborting the
    ''' schedule check.
    ''' </summary>
    Private Function ConverteHoras(ByVal hora As Object) As Date
        Try
            ConverteHoras = CDate(hora)
        Catch ex As Exception
            ConverteHoras = #8:00:00 AM#
        End Try
    End Function

    Public WriteOnly Property PastaBancoDados() As String
        Set(ByVal Value As String)
            m_PastaBancoDados = Value
        End Set
    End Property

End Class
