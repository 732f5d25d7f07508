' Reads the single Parametros row with Id 1 and turns its columns into two display flags, a
' background colour and up to three running timers for the caller's form. Each timer is passed
' ByRef and is set up and started only when its interval is positive. Timer2 runs only as a
' fallback when the refresh timer is switched off. A missing row changes nothing. Any unhandled
' error ends the routine with a message box, and timers started before it keep running.
Imports VB = Microsoft.VisualBasic

Public Class ConfigFrmCtas

    ''' <summary>
    ''' iTempoAlertaCtaSemMov is both input and output: if its column cannot be converted, the value
    ''' passed in is kept and can still start Timer2.
    ''' </summary>
    Public Shared Sub DadosConfiguracao(ByRef cn As OleDb.OleDbConnection, ByRef Timer1 As Timer, ByRef Timer2 As Timer, ByRef Timer3 As Timer, iOrigem As Integer, ByRef iTempoAlertaCtaSemMov As Integer, ByRef bShowMultiplasComandas As Boolean, ByRef bApresQuadroContasOA As Boolean, ByRef sCorFundo As String)
        Try
            '3.1.0.15 - 02/02/18 - Ler do banco de dados um parâmetro para mostrar ou não as comandas quando estiver em modo alteração
            '3.1.1.9 - 18/07/19 - Incluido parametro para apresentar quadro de contas abertas na tela de não vendas
            Dim SQLX As String = "SELECT TempoRefrescarContas, TempoQuadroMesasAberto, TempoAlertaContaSemMov, ShowMultiplasComandas, ApresQuadroContasOA, CorQuadroCta FROM Parametros WHERE Id = 1"
            Using dataReader As OleDb.OleDbDataReader = Oper_Dados.GetDataReader(cn, SQLX)
            ' When no row with Id 1 exists, none of the ByRef outputs or timers are touched.
            If dataReader.Read() Then
                ' CBool on a null column throws, which jumps to the outer catch before any timer
                ' is set.
                bShowMultiplasComandas = CBool(dataReader.Item("ShowMultiplasComandas"))
                bApresQuadroContasOA = CBool(dataReader.Item("ApresQuadroContasOA"))
                sCorFundo = dataReader.Item("CorQuadroCta").ToString

                ' The default of 15 seconds applies only when the column fails to convert, for
                ' example when it is null. A stored 0 disables Timer1 and opens the Timer2
                ' fallback below.
                Dim iTempoRefrescarContas As Integer = 15
                Try
                    iTempoRefrescarContas = CInt(dataReader.Item("TempoRefrescarContas"))
                Catch ex As Exception
                End Try
                If (iTempoRefrescarContas > 0) Then
                    Timer1.Interval = iTempoRefrescarContas * 1000
                    Timer1.Enabled = True
                    ' Tag keeps the period in seconds, not milliseconds.
                    Timer1.Tag = iTempoRefrescarContas
                    Timer1.Start()
                End If

                Try
                    iTempoAlertaCtaSemMov = CInt(dataReader.Item("TempoAlertaContaSemMov"))
                Catch ex As Exception
                End Try

                'tempo para verificar se existe conta sem movimentação
                If (iTempoRefrescarContas = 0) AndAlso (iTempoAlertaCtaSemMov > 0) Then
                    iTempoRefrescarContas = iTempoAlertaCtaSemMov
                    If (iTempoRefrescarContas > 0) Then
                        ' The minimum is 10 seconds, then the value is tripled into milliseconds
                        ' and capped at 90 seconds. For example, a stored 5 becomes 10 and 30000
                        ' ms, 20 gives 60000 ms, and 40 gives 120000, which is capped to 90000.
                        If iTempoRefrescarContas < 10 Then
                            iTempoRefrescarContas = 10
                        End If
                        Timer2.Interval = iTempoRefrescarContas * 3000
                        If Timer2.Interval > 90000 Then
                            Timer2.Interval = 90000
                        End If
                        Timer2.Enabled = True
                        Timer2.Tag = iTempoRefrescarContas
                        Timer2.Start()
                        ' The clamped seconds are written back, so the caller sees 10 when 5 was
                        ' stored. Neither this value nor Tag reflects the 90000 ms cap.
                        iTempoAlertaCtaSemMov = iTempoRefrescarContas
                    End If
                End If

                ' The variable is reused and reset to 20, the default for the third column when it
                ' fails to convert.
                iTempoRefrescarContas = 20
                Try
                    iTempoRefrescarContas = CInt(dataReader.Item("TempoQuadroMesasAberto"))
                Catch ex As Exception
                End Try
                ' Timer3 starts only when the caller passes a positive iOrigem, regardless of the
                ' other two timers.
                If (iOrigem > 0) AndAlso (iTempoRefrescarContas > 0) Then
                    Timer3.Enabled = True
                    Timer3.Interval = iTempoRefrescarContas * 1000
                    Timer3.Tag = iTempoRefrescarContas
                    Timer3.Start()
                End If

            End If
            dataReader.Close()
            End Using
        Catch ex As Exception
            ' Only the exception message is shown, and nothing is rolled back.
            MessageBox.Show(ex.Message, "ConfigFrmCtas.DadosConfiguracao")
        End Try
    End Sub

End Class
