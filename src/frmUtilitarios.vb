' Windows Forms screen that runs maintenance jobs on the Access database through OleDb: wiping
' test transactions, reissuing a receipt for a closed account, removing a closed account's
' billing, zeroing product stock and opening the inactive-client screen. Each job starts in a
' label click handler that first demands a password, either the provisional master password
' through the login dialog or the main administrator check, and some also ask a Yes/No question
' whose default is No. The two closed-account jobs share a path: GetIdsTabelas reads the ids, then
' VerSeIdsExistem checks them against ComandaFechada rows not marked '*' and replaces them with
' the stored values. Each database job opens its own connection through AbreConexaoBancoDados and
' does nothing when that returns False.
Imports System.IO
Imports System.Data.OleDb

Public Class frmUtilitarios
    Private Sub frmUtilitarios_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A maximized state is reset to Normal when the form loads.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' F1 opens the shared help file at the keyword index entry named by the resource.
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.Resources.HLP_Utilitarios)
    End Sub

    Private Sub Sair_Button_Click(sender As Object, e As EventArgs) Handles Sair_Button.Click
        Me.Close()
    End Sub

    Private Sub LimparLancamentosTesteDB_Label_Click(sender As Object, e As EventArgs) Handles LimparLancamentosTesteDB_Label.Click
        Dim Resp As DialogResult

        ' The provisional master password is checked before the confirmation, so a failed or
        ' cancelled login ends the click without asking anything.
        If SenhaMestraProvOK() Then
            ' The No button is the default, so pressing Enter does not start the wipe.
            Resp = MessageBox.Show(My.Resources.F48_MSG_CONF_LIMPEZA_BANCO_DADOS,
                                   My.Resources.F48_TIT_LIMPA_LANCAMENTOS_TESTE, MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If Resp = System.Windows.Forms.DialogResult.Yes Then
                LimpaLancamentosTesteDB()
            End If
        End If
    End Sub

    Private Sub LimpaLancamentosTesteDB()
        Dim BancoDados As String
        Dim BancoDadosFullName As String
        Dim BdTestesFullName As String
        Dim CmdSQL As String
        Dim cn As OleDbConnection
        Dim Repara As DBRepair

        ' The database file name comes from configuration, with DB_Comanda.MDB as the default, and
        ' is combined with the database folder below.
        BancoDados = AppConfigTrab.LerAppConfig("DataBase", "bancodados", "DB_Comanda.MDB", True, "")

        BancoDadosFullName = AddPath(m_Inicial.gsPastaBancoDados, BancoDados)
        BdTestesFullName = AddPath(m_Inicial.gsPastaBancoDados, "DB_Comanda_Testes.MDB")

        ' If the configured file does not exist, the method ends without any message.
        If File.Exists(BancoDadosFullName) Then
            Try
                ' File.Copy without the overwrite flag throws when DB_Comanda_Testes.MDB already
                ' exists. Any exception here shows the "already cleaned" message and stops, so
                ' while that copy remains the wipe cannot run a second time. The copy also keeps
                ' the data as it was before the deletes.
                File.Copy(BancoDadosFullName, BdTestesFullName)
            Catch ex As Exception
                MessageBox.Show(My.Resources.F48_MSG_BANCO_JA_FOI_LIMPO,
                                My.Resources.F48_TIT_LIMPA_LANCAMENTOS_TESTE)
                Exit Sub
            End Try

            cn = Nothing

            If AbreConexaoBancoDados(cn, True, Nothing) Then
                Cursor.Current = Cursors.WaitCursor

                Try
                    Using CmdCn As New OleDbCommand
                        With CmdCn
                            .Connection = cn
                            .CommandType = CommandType.Text

                            ' Clears the three date columns and sets Soma and every column from
                            ' Valor00 to Valor20 to zero on all SaldoCaixa rows. The rows
                            ' themselves are kept.
                            CmdSQL = "UPDATE SaldoCaixa SET UltimaRetirada=Null, PrimeiroMovimento=Null, UltimoMovimento=Null, " &
                                     "Soma=0, Valor00=0,Valor01=0,Valor02=0,Valor03=0,Valor04=0,Valor05=0,Valor06=0,Valor07=0," &
                                     "Valor08=0,Valor09=0,Valor10=0,Valor11=0,Valor12=0,Valor13=0,Valor14=0,Valor15=0,Valor16=0," &
                                     "Valor17=0,Valor18=0,Valor19=0,Valor20=0;"
                            ExecutaSQL(CmdCn, CmdSQL, True)

                            ' Empties the transaction tables one statement at a time, in this
                            ' order. The SaldoCaixa update and the stock reset at the end keep the
                            ' rows but zero their values.
                            CmdSQL = "DELETE FROM Lancamentos;"
                            ExecutaSQL(CmdCn, CmdSQL, True)

                            CmdSQL = "DELETE FROM Faturamento;"
                            ExecutaSQL(CmdCn, CmdSQL, True)

                            CmdSQL = "DELETE FROM ComandaFechada;"
                            ExecutaSQL(CmdCn, CmdSQL, True)

                            CmdSQL = "DELETE FROM Comanda;"
                            ExecutaSQL(CmdCn, CmdSQL, True)

                            CmdSQL = "DELETE FROM TaxaServico;"
                            ExecutaSQL(CmdCn, CmdSQL, True)

                            CmdSQL = "DELETE FROM ContaCorrente;"
                            ExecutaSQL(CmdCn, CmdSQL, True)

                            ' Only Estoque is zeroed here. ZeraEstoqueProdutos also zeroes
                            ' SaldoAnterior.
                            CmdSQL = "UPDATE Produtos SET Estoque=0;"
                            ExecutaSQL(CmdCn, CmdSQL, True)
                        End With
                    End Using
                    ' The connection is closed before Repair is run on the same file name in the
                    ' database folder.
                    cn.Close()

                    Repara = New DBRepair
                    ' Both flags are set to False before Repair runs.
                    Repara.ApagarCopiaBak = False
                    Repara.ApresentarMensagemApagarBak = False
                    Repara.PastaBancoDados = m_Inicial.gsPastaBancoDados
                    Repara.Repair(BancoDados, "<DB_PASSWORD>")

                    Cursor.Current = Cursors.Default

                    MessageBox.Show(My.Resources.F48_MSG_BANCO_DADOS_FOI_LIMPO,
                                    My.Resources.F48_TIT_LIMPA_LANCAMENTOS_TESTE,
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Catch ex As Exception
                    ' The error path closes the connection only if it is still open, because the
                    ' exception may come after the close in the normal path.
                    If cn.State = ConnectionState.Open Then
                        cn.Close()
                    End If

                    Cursor.Current = Cursors.Default

                    MessageBox.Show(ex.Message,
                                    "frmUtilitarios.LimpaLancamentosTesteDB")
                End Try
            End If
        End If
    End Sub

    Private Sub EmiteCupomContaEncerrada_Label_Click(sender As Object, e As EventArgs) _
          Handles EmiteCupomContaEncerrada_Label.Click
        Dim Id_Comanda As Integer, Id_Conta As Integer

        ' The main administrator check opens its own short-lived connection before the ids are
        ' asked for.
        If SenhaAdmPrincipalOk() Then
            If GetIdsTabelas(My.Resources.F48_TIT_CUPOM_CONTA_ENCERRADA, Id_Comanda, Id_Conta) Then
                EmiteCupomContaEncerrada(Id_Comanda, Id_Conta)
            End If
        End If
    End Sub
    Private Sub EmiteCupomContaEncerrada(ByVal Id_Comanda As Integer, ByVal Id_Conta As Integer)
        Dim NumeroCupom As Integer = 0
        Dim DataCupom As Date
        Dim cn As OleDbConnection
        Dim Cmd As OleDbDataReader
        Dim NomeConta As String = String.Empty

        ' Now is only the starting value. VerSeIdsExistem replaces it with the stored Data of the
        ' closed account when a row is found.
        DataCupom = Now
        cn = Nothing

        If AbreConexaoBancoDados(cn, True, Nothing) Then
            Try
                ' VerSeIdsExistem may rewrite Id_Conta. When only a comanda id was typed, the
                ' account of the matching row is the one printed.
                If VerSeIdsExistem(cn, Id_Comanda, Id_Conta, NumeroCupom, DataCupom) Then
                    Dim SqlStr As String = "SELECT Nome FROM Contas WHERE Id_Conta = @Id_Conta"

                    Cmd = GetDataReader(cn, SqlStr, New Object() {"@Id_Conta", Id_Conta})

                    ' An existing account name is prefixed with "* ". A missing Contas row gets
                    ' the resource title for a deleted account, so the receipt is still issued.
                    If Cmd.Read Then
                        NomeConta = "* " & Cmd("Nome").ToString
                    Else
                        NomeConta = My.Resources.F48_TIT_CONTA_EXCLUIDA
                    End If
                    Cmd.Close()
                    ' The connection is closed before the report is built. Finally only closes it
                    ' on paths that left it open, such as a failed lookup or an exception.
                    cn.Close()

                    Dim Relat As New Relatorios
                    ' The receipt is built from ComandaFechada data with the stored receipt number
                    ' and date.
                    Relat.EmiteCupomConta(Id_Conta, NomeConta, NumeroCupom, 1, 0D, "ComandaFechada", Id_Comanda, DataCupom)
                    Relat = Nothing
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message,
                                "frmUtilitarios.EmiteCupomContaEncerrada")
            Finally
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If

            End Try
        End If
    End Sub

    Private Sub ExcluirLancamentoContaEncerrada_Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles ExcluirLancamentoContaEncerrada_Label.Click
        Dim Id_Comanda As Integer = 0
        Dim Id_Conta As Integer = 0

        ' Only the provisional master password guards this job. There is no Yes/No confirmation
        ' before the delete.
        If SenhaMestraProvOK() Then
            If GetIdsTabelas(My.Resources.F48_TIT_EXCLUI_CONTA_ENCERRADA, Id_Comanda, Id_Conta) Then
                ExcluirLancamentoContaEncerrada(Id_Comanda, Id_Conta)
            End If
        End If
    End Sub
    Private Sub ExcluirLancamentoContaEncerrada(ByVal Id_Comanda As Integer, ByVal Id_Conta As Integer)
        Dim cn As OleDbConnection = Nothing
        Dim NumeroCupom As Integer = 0
        Dim DataCupom As Date
        Dim CmdSQL As String
        Dim Cmd As OleDbDataReader
        Dim dtSaldoCaixa As DataTable
        Dim NomeCampo As String
        Dim i As Integer
        Dim Id_ItemCaixa() As Integer = Nothing
        Dim Item_PermiteLanc() As Boolean = Nothing
        Dim TotalItensCaixa As Integer
        Dim dr As DataRow
        Dim Where As String
        Dim Item_Descricao() As String = Nothing
        Dim Item_Exibir() As Boolean = Nothing
        Dim Item_Ativo() As Boolean = Nothing
        Dim Item_ImpCartao() As Boolean = Nothing
        Dim Item_Corrige() As Boolean = Nothing
        Dim Item_Desativado() As Boolean = Nothing
        Dim Item_Especial() As Boolean = Nothing
        Dim Item_Nome() As String = Nothing
        Dim dtItensCaixa As DataTable = Nothing

        If AbreConexaoBancoDados(cn, True, Nothing) Then
            ' When the ids are not found, VerSeIdsExistem has already shown its message, so the
            ' method only closes the connection and leaves.
            If Not VerSeIdsExistem(cn, Id_Comanda, Id_Conta, NumeroCupom, DataCupom) Then
                cn.Close()
                Exit Sub
            End If

            ' The rows are ordered by Data, and only the first row is read below. Its date decides
            ' whether the cash balance is adjusted.
            CmdSQL = "SELECT * FROM Faturamento WHERE Id_Comanda = @Id_Comanda AND Id_Conta = @Id_Conta ORDER BY Data"
            Cmd = Oper_Dados.GetDataReader(cn, CmdSQL, New Object() {"@Id_Comanda", Id_Comanda, "@Id_Conta", Id_Conta})

            Where = "Desativado = 0"
            ' Loads the cash items that are not disabled, in Ordem order. The returned count
            ' bounds the loop, and the Item_PermiteLanc flags choose which columns are adjusted.
            TotalItensCaixa = Oper_ItensCaixa.CarregaItens(cn, Id_ItemCaixa, Item_Descricao, Item_PermiteLanc,
                                                           Item_Exibir, Item_Ativo, Item_ImpCartao,
                                                           Item_Corrige, Item_Desativado, Item_Especial, Item_Nome,
                                                           Where, dtItensCaixa, "Ordem")

            ' The cash balance is kept in the single SaldoCaixa row with Id 1. The code reads
            ' Rows(0) without checking that it exists.
            CmdSQL = "SELECT * FROM SaldoCaixa WHERE Id = 1"
            dtSaldoCaixa = GetDataTable(cn, CmdSQL)
            If Cmd.Read Then
                dr = dtSaldoCaixa.Rows(0)

                If Not IsDBNull(dr("PrimeiroMovimento")) Then
                    ' The balance is adjusted only when the billing date is on or after
                    ' PrimeiroMovimento. A null PrimeiroMovimento, as left by the test wipe, or an
                    ' older billing row leaves SaldoCaixa untouched, but the billing rows are
                    ' still deleted below.
                    If CDate(Cmd("Data")) >= CDate(dr("PrimeiroMovimento")) Then
                        For i = 0 To TotalItensCaixa - 1
                            If Item_PermiteLanc(i) Then
                                ' Item index i maps to column Valor(i+1) with two digits: i=0
                                ' gives Valor01 and i=19 gives Valor20. Valor00 is never changed
                                ' here.
                                NomeCampo = "Valor" & (i + 1).ToString("00")
                                ' The billing amount is subtracted from both the item column and
                                ' Soma. For example, Valor03=100, Soma=250 and billing Valor03=30
                                ' give Valor03=70 and Soma=220.
                                dr(NomeCampo) = CToDec(dr(NomeCampo)) - CToDec(Cmd(NomeCampo))
                                dr("Soma") = CToDec(dr("Soma")) - CToDec(Cmd(NomeCampo))
                            End If
                        Next
                        ' Saves the changed row back to SaldoCaixa using Id as the key column.
                        SalvaDados.SalvaDataTable(cn, dtSaldoCaixa, "SaldoCaixa", Nothing, New Object() {"Id"}, Nothing)
                    End If
                End If
                dr = Nothing
            End If
            Cmd.Close()
            dtSaldoCaixa.Dispose()

            ' Removes the billing rows of this comanda and account whether or not the balance was
            ' adjusted.
            CmdSQL = "DELETE * FROM FATURAMENTO WHERE Id_Comanda = @Id_Comanda AND Id_Conta = @Id_Conta"
            ExecutaSQL(cn, CmdSQL, "@Id_Comanda", Id_Comanda, "@Id_Conta", Id_Conta)

            ' Marking Controle with '*' hides the row from VerSeIdsExistem, which filters Controle
            ' <> '*', so the same closed account cannot be found or deleted again.
            CmdSQL = "UPDATE ComandaFechada SET Controle = '*' WHERE Id_Comanda = @Id_Comanda AND Id_Conta = @Id_Conta"
            ExecutaSQL(cn, CmdSQL, "@Id_Comanda", Id_Comanda, "@Id_Conta", Id_Conta)

            cn.Close()

            MessageBox.Show(My.Resources.F48_MSG_FOI_EXCLUIDO_CONTA_ENCERRADA,
                            My.Resources.ALL_TIT_EXCLUSAO,
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub ZerarEstoqueProdutos_Label_Click(sender As Object, e As EventArgs) Handles ZerarEstoqueProdutos_Label.Click
        Dim Msg As String
        Dim Tit As String
        Dim Resp As DialogResult

        Msg = "Confirme o zeramento do estoque anterior e atual dos produtos."
        Tit = "Zerar dados estoque"

        ' Asks first, then checks the password, then asks a second time with "Confirme novamente"
        ' in the text. Each step defaults to No.
        Resp = MessageBox.Show(Msg, Tit, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If Resp = System.Windows.Forms.DialogResult.Yes Then
            If SenhaMestraProvOK() Then
                Msg = Msg.Replace("Confirme", "Confirme novamente")

                Resp = MessageBox.Show(Msg, Tit, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                If Resp = System.Windows.Forms.DialogResult.Yes Then
                    ZeraEstoqueProdutos()
                End If
            End If
        End If
    End Sub
    Private Sub ZeraEstoqueProdutos()
        Dim cn As OleDbConnection = Nothing
        Dim strSql As String

        If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            ' Zeroes both current stock and previous balance on every product row, with no WHERE
            ' clause.
            strSql = "UPDATE Produtos SET Estoque = 0, SaldoAnterior = 0"
            ExecutaSQL(cn, strSql)
            cn.Close()

            MessageBox.Show("Processado o zeramento do estoque dos produtos.", "Estoque zerado")
        End If
    End Sub

    Private Function GetIdsTabelas(ByVal Titulo As String, ByRef Id_Comanda As Integer, ByRef Id_Conta As Integer) As Boolean
        Dim IdsStr As String
        Dim Msg As String
        Dim Retorno As Boolean = False
        Dim Temp() As String

        IdsStr = String.Empty

        Msg = My.Resources.F48_MSG_INFORME_ID_COMANDA_ID_CONTA
        ' InputBox returns an empty string when cancelled, so both a cancel and a blank entry end
        ' here with False.
        IdsStr = InputBox(Msg, Titulo)
        IdsStr = IdsStr.Trim
        If IdsStr = String.Empty Then Return False

        ' Non-numeric input returns False and leaves the ByRef ids as the caller set them.
        If IsNumeric(IdsStr) Then
            ' Appending ",0" makes sure the split gives at least two elements. Input "125" becomes
            ' "125,0", giving Id_Comanda=125 and Id_Conta=0.
            IdsStr += ",0"
            Temp = IdsStr.Split(","c)

            ' Id_Conta=0 tells VerSeIdsExistem to match by comanda alone.
            Id_Comanda = CToInt(Temp(0), 0)
            Id_Conta = CToInt(Temp(1), 0)

            Retorno = True
        End If

        Return Retorno
    End Function
    Private Function VerSeIdsExistem(ByRef cn As OleDbConnection, ByRef Id_Comanda As Integer,
                                     ByRef Id_Conta As Integer, ByRef NumeroCupom As Integer,
                                     ByRef DataCupom As Date) As Boolean
        Dim strSql As String
        Dim Cmd As OleDbDataReader

        ' Rows marked '*' by ExcluirLancamentoContaEncerrada are excluded. TOP 1 keeps a single
        ' row even when a comanda has several accounts.
        strSql = "SELECT TOP 1 Id_Comanda, Id_Conta, NumeroCupom, Data FROM ComandaFechada " &
                 "WHERE Controle <> '*' AND Id_Comanda = @Id_Comanda"

        If Id_Conta = 0 Then
            Cmd = Oper_Dados.GetDataReader(cn, strSql, New Object() {"@Id_Comanda", Id_Comanda})
        Else
            strSql += " AND Id_Conta = @Id_Conta"

            Cmd = Oper_Dados.GetDataReader(cn, strSql, New Object() {"@Id_Comanda", Id_Comanda, "@Id_Conta", Id_Conta})
        End If

        ' Id_Conta is cleared before the read, so a missing row leaves 0. That triggers the
        ' message and the False result.
        Id_Conta = 0
        If Cmd.Read Then
            ' On a match the caller's ids, receipt number and date are overwritten with the stored
            ' values. A null Data becomes Date.MinValue.
            Id_Comanda = CToInt(Cmd("Id_Comanda"), 0)
            Id_Conta = CToInt(Cmd("Id_Conta"), 0)
            NumeroCupom = CToInt(Cmd("NumeroCupom"), 0)
            DataCupom = CToDate(Cmd("Data"), Date.MinValue)
        End If
        Cmd.Close()

        If Id_Conta = 0 Then
            MessageBox.Show(My.Resources.F48_MSG_ID_COMANDA_OU_CONTA_NAO_IDENTIFICADO,
                            My.Resources.F48_TIT_ID_COMANDA_ID_CONTA_INFORMADO)
        End If

        ' The result is True only when a positive comanda id and a non-zero account id were found.
        If Id_Comanda > 0 AndAlso Id_Conta <> 0 Then
            VerSeIdsExistem = True
        Else
            VerSeIdsExistem = False
        End If
    End Function

    Private Function SenhaMestraProvOK(Optional ByVal UsarSenhaProvisoria As Boolean = True) As Boolean
        Dim SenhaOk As Boolean = False
        Dim Login As frmLogin
        Dim SenhaAlt As SenhaAlternativa
        Dim Continuar As Boolean

        Login = New frmLogin
        ' These properties are set once and the same dialog is reused on every try.
        Login.Origem = 2
        Login.LegendaCampoSenha = My.Resources.F48_TOOLTIP_SENHA_PROVISORIA_SOLICITE
        Login.Text = My.Resources.F48_MSG_INFORME_SENHA_PROVISORIA

        SenhaAlt = New SenhaAlternativa
        Continuar = False
        ' The dialog keeps coming back until the credentials pass or the user cancels. Cancelling
        ' leaves SenhaOk False.
        While Not Continuar
            If Login.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The login is trimmed and lowercased and the password only trimmed before they
                ' are checked. UsarSenhaProvisoria is passed through, and every caller in this
                ' form uses the default True.
                SenhaOk = SenhaAlt.VerSenhasAlternativas(Login.Login.Trim.ToLower, Login.Senha.Trim, UsarSenhaProvisoria)

                Continuar = SenhaOk
            Else
                Continuar = True
            End If
        End While
        Login.Dispose()
        SenhaAlt = Nothing

        Return SenhaOk
    End Function
    Private Function SenhaAdmPrincipalOk() As Boolean
        Dim SenhaOk As Boolean = False
        Dim cn As OleDbConnection

        cn = Nothing

        ' The result is False when the connection cannot be opened, because the check needs the
        ' database.
        If AbreConexaoBancoDados(cn, True, Nothing) Then
            SenhaOk = SenhaAdminPrincipal.SenhaOk(cn)

            cn.Close()
        End If

        Return SenhaOk
    End Function

    Private Sub ExcluirClientesInativos_Label_Click(sender As Object, e As EventArgs) _
                Handles ExcluirClientesInativos_Label.Click
        ' Uses the My.Forms default instance, resets its window state, and shows it modally with
        ' this form as owner.
        With My.Forms.frmExcluiClientesInativos
            .WindowState = FormWindowState.Normal
            .ShowDialog(Me)
        End With
    End Sub
End Class
