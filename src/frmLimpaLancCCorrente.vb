''' <summary>
''' A dialog that removes older current-account entries client by client. On accept, DadosOk raises
''' the kept-entry count to at least 10, then ProcessaLimpeza calls AtualizaSaldosTodoCC, reads
''' every distinct client and passes each client's entries to LimpaLancamentos. It cleans either
''' with LimpaAteSaldoZero when the checkbox is ticked, or with LimpaAteDataLimite using the picker
''' date.
''' </summary>
Public Class frmLimpaLancCCorrente

    Private Sub frmLimpaLancCCorrente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = My.Resources.Limpa_ico

        If WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
        End If

        ' The default cut-off date is three months before today.
        DataLimite_DateTimePicker.Value = DateAdd(DateInterval.Month, -3, Today)
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Limpa_Lancamentos_Conta_Corrente)
    End Sub

    Private Sub AteUltimoSaldo_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AteUltimoSaldo_CheckBox.CheckedChanged
        ' A ticked checkbox means the date is not used, so the picker is disabled to match.
        DataLimite_DateTimePicker.Enabled = Not AteUltimoSaldo_CheckBox.Checked
    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        Me.Close()
    End Sub

    Private Sub Aceitar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceitar_Button.Click
        If DadosOk() Then
            ProcessaLimpeza()
        End If
    End Sub

    Private Function DadosOk() As Boolean


        ' Non-numeric text falls back to 0, so it is raised to 10 as well. The box is rewritten
        ' because LimpaLancamentos rereads it for each client. The function never rejects input.
        If CToInt(QuantLancamentos_TextBox.Text, 0) < 10 Then
            QuantLancamentos_TextBox.Text = "10"
        End If
        Return True
    End Function

    Private Sub ProcessaLimpeza()
        Aceitar_Button.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        Dim cn As OleDb.OleDbConnection = Nothing

        If AbreConexaoBancoDados(cn, True, Nothing) Then

            ' Balances are updated before any client is cleaned.
            AtualizaSaldosTodoCC(cn, False)

            Dim dr As OleDb.OleDbDataReader = Nothing
            Try

                Dim sSql As String = "SELECT DISTINCT Id_Cliente " _
                                   & "FROM ContaCorrente " _
                                   & "ORDER BY Id_Cliente"

                dr = GetDataReader(cn, sSql)

                Do While dr.Read()
                    ' Each client is cleaned on the same connection while this reader is still
                    ' open.
                    LimpaLancamentos(cn, dr.Item("Id_Cliente"))
                Loop
                dr.Close()

                cn.Close()

                MessageBox.Show(My.Resources.F29_MSG_PROCESSADA_LIMPEZA, My.Resources.F29_TIT_LIMPEZA, MessageBoxButtons.OK)

                Cancelar_Button.Focus()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmLimpaLancCCorrente.ProcessaLimpeza")
            Finally
                If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
                cn.Close()
            End Try
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub LimpaLancamentos(ByVal cn As OleDb.OleDbConnection, ByVal Id_Cliente As Object)
        Dim dtLanc As DataTable
        Dim LimpaLanc As LimpaLancContaCorrente
        Dim iQuantLancamentos As Integer = CToInt(QuantLancamentos_TextBox.Text, 0)
        Dim sSql As String = "SELECT * " _
                           & "FROM ContaCorrente " _
                           & "WHERE Id_Cliente = @Id_Cliente " _
                           & "ORDER BY Data, Id"

        ' Rows come sorted by Data, then Id, so the cleaner receives them in chronological order.
        dtLanc = GetDataTable(cn, sSql, "@Id_Cliente", Id_Cliente)
        ' With a count of 10, a client with 10 rows is skipped and a client with 11 rows is
        ' cleaned.
        If dtLanc.Rows.Count > iQuantLancamentos Then
            LimpaLanc = New LimpaLancContaCorrente
            If AteUltimoSaldo_CheckBox.Checked Then
                LimpaLanc.LimpaAteSaldoZero(cn, dtLanc, iQuantLancamentos)
            Else
                Dim pData As Date = DataLimite_DateTimePicker.Value
                LimpaLanc.LimpaAteDataLimite(cn, dtLanc, pData, iQuantLancamentos)
            End If
        End If

        dtLanc.Dispose()
    End Sub
End Class
