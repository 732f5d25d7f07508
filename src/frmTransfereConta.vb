' Moves every movement row (Comanda) from one account (Contas) to another, merges or copies the
' account totals, and then empties the source account. On load, permissions are read; if the
' transfer permission is missing, Aceitar_Button is disabled. The two code boxes are told apart by
' their Tag (1 or 2). Enter, Leave and the search form all validate through ContaExiste, which
' records each account's existence in mbCtaExiste. Accept runs DadosOK, then
' ProcessaTransferencia, which asks for confirmation and calls TransfereConta, which may call
' AtribuiNovaTaxaServico. Every database method opens and closes the shared m_cn itself, so none
' may run while another holds it open.
Option Explicit On
Option Strict On

Imports System.Data.OleDb

Public Class frmTransfereConta
    ''' <summary>
    ''' Shared connection used by all queries on this form. Each method opens it and closes it
    ''' again, and it is disposed when the form closes.
    ''' </summary>
    Private m_cn As OleDbConnection = Nothing
    ''' <summary>
    ''' Set through Origem. Zero makes the form close after an accepted transfer; any other value
    ''' keeps it open for further transfers.
    ''' </summary>
    Private mi_Origem As Integer = 0
    ''' <summary>
    ''' Index 0 belongs to the box with Tag 1 and index 1 to the box with Tag 2, because ContaExiste
    ''' writes to Origem - 1.
    ''' </summary>
    Private mbCtaExiste(1) As Boolean  ' usado para guardar a situação das contas. Se true, então passou pela verificação de existência
    ''' <summary>
    ''' Nine permission flags filled by GetPermissao; only the AtivCmd.TransferirConta entry is read
    ''' here.
    ''' </summary>
    Private maPermissao(8) As Boolean


    Public WriteOnly Property Origem() As Integer
        Set(ByVal iValue As Integer)
            mi_Origem = iValue
        End Set
    End Property

    ''' <summary>
    ''' Fixes the source account: the first box becomes read-only and focus moves to the destination
    ''' box, so the caller only picks the target.
    ''' </summary>
    Public WriteOnly Property CodigoConta() As Integer
        Set(ByVal iValue As Integer)
            CodigoConta1_TextBox.Text = iValue.ToString
            CodigoConta1_TextBox.ReadOnly = True
            CodigoConta2_TextBox.Focus()
        End Set
    End Property

    Public WriteOnly Property NomeConta() As String
        Set(ByVal sValue As String)
            NomeConta1_Label.Text = sValue.ToString
        End Set
    End Property

    Private Sub Formulario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = My.Resources.Varinha_ico

        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        ' Permissions are read only if the connection opens; otherwise maPermissao stays all False
        ' and the next check disables accepting.
        If Conexao.AbreConexaoBancoDados(m_cn, True, Nothing) = True Then
            LerPermissoes()
            m_cn.Close()
        End If

        If Not PermitidoTransferirConta() Then
            Aceitar_Button.Enabled = False
            MessageBox.Show(My.Resources.F47_MSG_USUARIO_SEM_PERMISSAO, My.Resources.F47_TIT_PERMISSAO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Text &= "   -   " & My.Resources.F47_ME_TEXT_USUARIO_SEM_PERMISSO
        End If
    End Sub

    Private Sub Formulario_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode.Equals(Keys.Escape) OrElse e.KeyCode.Equals(Keys.F10) Then
            ' sai do control se pressionado o f10 ou ESC
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Releases the connection that the other handlers reopen on demand; nothing uses it after
    ''' this.
    ''' </summary>
    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        m_cn.Dispose()
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Transfere_Conta)
    End Sub


    Private Sub LerPermissoes()
        Call GetPermissao(maPermissao, 3, Nothing, 0, 1)
    End Sub


    Private Function PermitidoTransferirConta() As Boolean
        Return maPermissao(AtivCmd.TransferirConta)
    End Function


    ''' <summary>
    ''' The codes are converted only after DadosOK has confirmed that both are nonzero, exist and
    ''' differ.
    ''' </summary>
    Private Sub Aceitar_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Aceitar_Button.Click
        If DadosOK() Then
            Call ProcessaTransferencia(CInt(CodigoConta1_TextBox.Text), CInt(CodigoConta2_TextBox.Text))

            If mi_Origem = 0 Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Checks run in a fixed order, and only the first failure is reported and focused. For
    ''' example, codes 5 and 5 that both exist pass every check up to the equality test and stop
    ''' there.
    ''' </summary>
    Private Function DadosOK() As Boolean
        Dim bRetorno As Boolean = False

        Dim iCodConta1 As Integer = CToInt(CodigoConta1_TextBox.Text, 0)
        Dim iCodConta2 As Integer = CToInt(CodigoConta2_TextBox.Text, 0)

        If iCodConta1 = 0 Then
            MessageBox.Show(My.Resources.F47_MSG_CONTA_ORIGEM_NAO_PODE_SER_BRANCO, My.Resources.ALL_TIT_CODIGO_DA_CONTA.Trim & " 1")
            CodigoConta1_TextBox.Focus()
        ElseIf iCodConta2 = 0 Then
            MessageBox.Show(My.Resources.F47_MSG_CONTA_DESTINO_NAO_PODE_SER_BRANCO, My.Resources.ALL_TIT_CODIGO_DA_CONTA.Trim & " 2")
            CodigoConta2_TextBox.Focus()
        ElseIf mbCtaExiste(0) = False Then
            MessageBox.Show(My.Resources.F47_MSG_CONTA_ORIGEM_NAO_EXISTE, My.Resources.ALL_TIT_CODIGO_DA_CONTA.Trim & " 1")
            CodigoConta1_TextBox.Focus()
        ElseIf mbCtaExiste(1) = False Then
            MessageBox.Show(My.Resources.F47_MSG_CONTA_DESTINO_NAO_EXISTE, My.Resources.ALL_TIT_CODIGO_DA_CONTA.Trim & " 2")
            CodigoConta2_TextBox.Focus()
        ElseIf iCodConta1 = iCodConta2 Then
            MessageBox.Show(My.Resources.F47_MSG_CONTA_NAO_PODE_SER_IGUAIS, My.Resources.ALL_TIT_CODIGO_DA_CONTA)
            CodigoConta1_TextBox.Focus()
        Else
            bRetorno = True
        End If

        Return bRetorno
    End Function


    Private Sub CodigoConta_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodigoConta1_TextBox.KeyPress, CodigoConta2_TextBox.KeyPress
        Call SoNumero(e.KeyChar, 0, "")
    End Sub


    ''' <summary>
    ''' Enter on an empty or zero code opens the search. Otherwise it validates the typed code and
    ''' tabs onward.
    ''' </summary>
    Private Sub CodigoConta_TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodigoConta1_TextBox.KeyDown, CodigoConta2_TextBox.KeyDown
        If CBool(e.KeyCode = Keys.Enter) Then
            Dim iIdConta As Integer = CToInt(DirectCast(sender, TextBox).Text, 0)
            Dim iOrigem As Integer = CInt(DirectCast(sender, TextBox).Tag)

            If iIdConta = 0 Then
                AbrePesquisaConta(iOrigem)
            Else
                ContaExiste(iIdConta, iOrigem)

                ' The tab moves focus out of the box, which also fires Leave and so validates the
                ' code a second time.
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Zero is skipped here, so leaving a blank box neither changes its flag nor shows a message.
    ''' </summary>
    Private Sub CodigoConta_TextBox_Leave(sender As Object, e As EventArgs) Handles CodigoConta1_TextBox.Leave, CodigoConta2_TextBox.Leave
        'valida conta ao sair do campo
        Dim iIdConta As Integer = CToInt(DirectCast(sender, TextBox).Text, 0)
        If iIdConta > 0 Then
            ContaExiste(iIdConta, CInt(DirectCast(sender, TextBox).Tag))
        End If
    End Sub


    ''' <summary>
    ''' Both search buttons share this handler; each button's Tag selects which box receives the
    ''' result.
    ''' </summary>
    Private Sub PesquisaConta_Button_Click(sender As Object, e As EventArgs) Handles PesquisaConta1_Button.Click, PesquisaConta2_Button.Click
        AbrePesquisaConta(CInt(DirectCast(sender, Button).Tag))
    End Sub


    ''' <summary>
    ''' Looks the account up, excluding deactivated ones. It sets the matching mbCtaExiste entry and
    ''' writes either the found value or a not-found message into that box's name label. Any
    ''' exception leaves the flag and label unchanged and the result True.
    ''' </summary>
    Private Function ContaExiste(ByVal Id_Conta As Integer, ByVal Origem As Integer) As Boolean
        ContaExiste = True

        Try
            m_cn.Open()

            Dim mDados As Object = Nothing
            Dim sSql As String
            Dim bJaCadastrada As Boolean = False

            ' Desativada = 0 makes a deactivated account count as nonexistent, so it cannot be
            ' used on either side.
            sSql = "SELECT Nome " & _
                    "FROM Contas " & _
                    "WHERE (Desativada = 0 AND Id_Conta = @Id_Conta)"

            Using cmdSELECT As New OleDbCommand
                With cmdSELECT
                    .Connection = m_cn
                    .CommandType = CommandType.Text
                    .CommandText = sSql
                    .Parameters.AddWithValue("@Id_Conta", Id_Conta)

                    bJaCadastrada = RegistroExiste(cmdSELECT, sSql, mDados)
                End With
            End Using

            If bJaCadastrada = False Then
                mDados = My.Resources.F47_CONTA_NAO_EXISTE_OU_DESATIVADA
                ' Tag 1 writes index 0 and Tag 2 writes index 1; any other Tag value would fall
                ' outside the two-element array.
                mbCtaExiste(Origem - 1) = False
                ContaExiste = False
            Else
                mbCtaExiste(Origem - 1) = True
            End If

            ' Any Origem other than 1 updates the second label.
            If Origem = 1 Then
                NomeConta1_Label.Text = mDados.ToString
            Else
                NomeConta2_Label.Text = mDados.ToString
            End If

        Catch ex As Exception
            ' nada

        Finally
            m_cn.Close()

        End Try
    End Function


    ''' <summary>
    ''' Runs the checks and confirmations in order, and any refusal exits before data changes. The
    ''' source must have movement. A destination that already has movement needs an extra Yes, which
    ''' decides whether totals are merged or copied.
    ''' </summary>
    Private Sub ProcessaTransferencia(ByVal Id_Conta1 As Integer, ByVal Id_Conta2 As Integer)
        Dim bConta2TemMov As Boolean = False
        Dim sMsg As String = String.Empty

        ' With no live movement on the source there is nothing to move, so the process stops at a
        ' notice.
        If ExisteMovimento(Id_Conta1) = False Then
            sMsg = My.Resources.F47_MSG_NAO_EXISTE_MOV_CONTA_TRANSF.Trim & Microsoft.VisualBasic.Space(1) & Id_Conta1.ToString
            Call MessageBox.Show(sMsg, My.Resources.F47_TIT_CONTA_SEM_MOVIMENTO)
            Exit Sub
        End If

        ' se existe movimento, pergunta se quer substituir
        If ExisteMovimento(Id_Conta2) Then
            sMsg = String.Format(My.Resources.F47_MSG_EXISTE_MOVIMENTO_NA_CONTA, _
                                   Id_Conta2.ToString, vbCrLf & vbCrLf)

            ' Button2 makes No the default, so an accidental Enter keeps the destination's
            ' existing movement untouched.
            If MessageBox.Show(sMsg, My.Resources.F47_TIT_CONTA_COM_MOVIMENTO, MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                               MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' Passed to TransfereConta: True merges the destination's totals with the source's,
            ' False overwrites them with the source's.
            bConta2TemMov = True
        End If

        ' pergunta se tem certeza de fazer a transferencia
        sMsg = My.Resources.F47_MSG_CONF_TRANSF_ENTRE_CONTAS
        sMsg = String.Format(sMsg, Id_Conta1, Id_Conta2)

        ' This confirmation defaults to Yes (Button1), unlike the previous question.
        If MessageBox.Show(sMsg, My.Resources.F20_TIT_TRANSF_ENTRE_CONTAS, _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim bTransferida As Boolean = TransfereConta(Id_Conta1, Id_Conta2, bConta2TemMov)

        ' refresca os dados na tela de quadro de contas
        If frmQuadroContas.Created Then
            ' The account overview is refreshed whether or not the transfer succeeded, so it
            ' reflects whatever the database now holds.
            frmQuadroContas.RefrescaContas(0)
        End If
        ' A failed transfer has shown its error, and no success notice follows.
        If Not bTransferida Then Exit Sub

        ' exibe a msg de transferencia concluida
        sMsg = My.Resources.F47_MSG_CONTAS_TRANSFERIDAS
        sMsg = String.Format(sMsg, Id_Conta1, Id_Conta2)
        ' Shows the success notice through MsgBoxTimer with an argument of 3.
        Dim msgExibir As MsgBoxTimer = New MsgBoxTimer()
        msgExibir.MsgBox(sMsg, My.Resources.F20_TIT_TRANSF_ENTRE_CONTAS, 3,
                         MessageBoxButtons.OK, MessageBoxIcon.Information)
        msgExibir = Nothing

        Cancelar_Button.Focus()
    End Sub


    ''' <summary>
    ''' Counts the account's Comanda rows whose Controle is not '*'. Any error counts as zero, which
    ''' reads as no movement.
    ''' </summary>
    Private Function ExisteMovimento(ByVal Id_Conta As Integer) As Boolean
        Dim iQtdeMov As Integer = 0

        Try
            m_cn.Open()

            Dim sSql As String

            sSql = "SELECT COUNT(Id) AS QuantReg " & _
                    "FROM Comanda " & _
                    "WHERE (Controle <> '*' AND Id_Conta = @Id_Conta)"

            iQtdeMov = CInt(GetFirstColumn(m_cn, sSql, 0, _
                           "@Id_Conta", Id_Conta))
        Catch ex As Exception
            iQtdeMov = 0
        Finally
            m_cn.Close()
        End Try

        Return Not iQtdeMov.Equals(0)
    End Function


    ''' <summary>
    ''' Returns True only when every step completed; an exception shows its message and leaves the
    ''' Boolean default False. The steps share one open connection and are not wrapped in a
    ''' transaction, so a failure midway keeps the earlier updates.
    ''' </summary>
    Private Function TransfereConta(ByVal Id_Conta_Orig As Integer, ByVal Id_Conta_Dest As Integer, ByVal bCtaTemMovimento As Boolean) As Boolean
        Try
            m_cn.Open()

            Dim sSql As String

            ' This move has no Controle filter, so rows marked '*' are reassigned too, not only
            ' those that ExisteMovimento counts.
            sSql = "UPDATE Comanda " & _
                    "SET Id_Conta = @Id_Conta_Dest " & _
                    "WHERE Id_Conta = @Id_Conta_Orig"

            ExecutaSQL(m_cn, sSql, _
                       "@Id_Conta_Dest", Id_Conta_Dest, _
                       "@Id_Conta_Orig", Id_Conta_Orig)

            sSql = "UPDATE Contas " & _
                    "SET Aberta = True " & _
                    "WHERE Id_Conta = @Id_Conta_Dest"

            ExecutaSQL(m_cn, sSql, _
                       "@Id_Conta_Dest", Id_Conta_Dest)

            ' pega as informações da conta de origem e destino
            Dim fTaxaServOrig As Single = CSng(0)
            Dim fTaxaServDest As Single = CSng(0)
            Dim bImpressa As Boolean = False
            Dim iCupom As Integer = 0
            Dim dTotalVenda As Decimal = CDec(0)
            Dim dAdiantamento As Decimal = CDec(0)

            ' The source values must be read here, before the source account is zeroed further
            ' down.
            sSql = "SELECT Impressa, NumeroCupom, TaxaServico, Total, Adiantamento " & _
                    "FROM Contas " & _
                    "WHERE Id_Conta = @Id_Conta_Orig"

            Dim drOrigem As OleDbDataReader = GetDataReader(m_cn, sSql, _
                                                     "@Id_Conta_Orig", Id_Conta_Orig)
            If drOrigem.Read Then
                ' pega os dados da conta de origem
                fTaxaServOrig = CSng(drOrigem("TaxaServico"))
                bImpressa = CBool(drOrigem("Impressa"))
                iCupom = CInt(drOrigem("NumeroCupom"))
                dTotalVenda = CDec(drOrigem("Total"))
                dAdiantamento = CDec(drOrigem("Adiantamento"))
            End If

            drOrigem.Close()

            sSql = "SELECT Id_Conta, Aberta, Impressa, NumeroCupom, TaxaServico, Total, Adiantamento " & _
                    "FROM Contas " & _
                    "WHERE Id_Conta = @Id_Conta_Dest"

            ' Row 0 is assumed to exist; ContaExiste has already confirmed the destination
            ' account.
            Dim mTable As DataTable = GetDataTable(m_cn, sSql, _
                                                    "@Id_Conta_Dest", Id_Conta_Dest)

            ' pega a taxa de serviço original do cadastro da conta de destino
            fTaxaServDest = mTable.Rows(0).Field(Of Single)("TaxaServico")

            ' se à conta de destino não possui movimento, copia os dados da conta de origem
            mTable.Rows(0)("Aberta") = True

            ' With prior movement on the destination, its print state and receipt number are reset
            ' and totals are summed. For example, a destination Total of 30 plus a source Total of
            ' 50 gives 80. Without prior movement, the destination takes the source's Impressa and
            ' NumeroCupom, and its Total becomes 50.
            If bCtaTemMovimento Then
                mTable.Rows(0)("Impressa") = False
                mTable.Rows(0)("NumeroCupom") = 0

                Try
                    ' If either destination value cannot be converted, the sum is skipped and the
                    ' source amounts alone are saved.
                    dTotalVenda = CDec(mTable.Rows(0)("Total")) + dTotalVenda
                    dAdiantamento = CDec(mTable.Rows(0)("Adiantamento")) + dAdiantamento
                Catch ex As Exception
                    ' nada
                End Try
            Else
                mTable.Rows(0)("Impressa") = bImpressa
                mTable.Rows(0)("NumeroCupom") = iCupom
            End If

            mTable.Rows(0)("Total") = dTotalVenda
            mTable.Rows(0)("Adiantamento") = dAdiantamento

            ' Writes the modified destination row back, keyed by Id_Conta.
            SalvaDataTable(m_cn, mTable, "Contas", Nothing, New Object() {"Id_Conta"}, Nothing)

            ' limpa a conta de origem
            sSql = "UPDATE Contas " & _
                    "SET Aberta = False, " & _
                        "Impressa = False, " & _
                        "NumeroCupom = 0, " & _
                        "Total = 0, " & _
                        "Adiantamento = 0, " & _
                        "DataIniMov = Null " & _
                    "WHERE Id_Conta = @Id_Conta_Orig"

            ' Resets the source to a closed, empty account so that it can be reused.
            ExecutaSQL(m_cn, sSql, _
                       "@Id_Conta_Orig", Id_Conta_Orig)

            ' atribui nova taxa de serviço caso necessário
            If fTaxaServDest > fTaxaServOrig Then
                ' Only a higher destination fee is applied. For example, a source at 10 and a
                ' destination at 12 give 12 to the moved items, while 12 moving into 10 keeps the
                ' item fees as they are.
                AtribuiNovaTaxaServico(m_cn, Id_Conta_Dest, fTaxaServDest)
            End If
            Return True

        Catch ex As Exception
            Call MessageBox.Show(ex.Message, "frmTransfereConta.TransfereConta")

        Finally
            m_cn.Close()

        End Try

    End Function


    ''' <summary>
    ''' Uses the connection that its caller already opened and does not close it. Errors are shown
    ''' here and not passed on, so TransfereConta still returns True.
    ''' </summary>
    Private Sub AtribuiNovaTaxaServico(ByRef cn As OleDb.OleDbConnection, ByVal Id_Conta As Integer, ByVal Taxa As Single)
        Try
            Dim bAplicarTxServicoTransf As Boolean = False
            ' A single parameter row (Id = 1) decides whether transfers may change item service
            ' fees at all.
            Dim sSql As String = "SELECT AlterarTxServTransf " & _
                                  "FROM Parametros " & _
                                  "WHERE Id = 1"

            Dim myDr As OleDbDataReader = GetDataReader(cn, sSql)
            If myDr.Read Then
                bAplicarTxServicoTransf = CBool(myDr("AlterarTxServTransf"))
            End If
            myDr.Close()

            If bAplicarTxServicoTransf Then
                ' marca os itens que dever ser alterados
                sSql = "UPDATE Comanda AS c INNER JOIN Produtos AS p ON p.Id_Produto = c.Id_Produto " & _
                       "SET c.Controle = ':' " & _
                       "WHERE (c.Controle <> '*' AND p.IncideTxServico AND c.Id_Conta = @Id_Conta)"
                ' First pass: rows for products that incur the service fee are marked ':' through
                ' the join, since the join can test the product's flag.
                ExecutaSQL(cn, sSql, "@Id_Conta", Id_Conta)

                ' Second pass: the marked rows are loaded by Id so that they can be edited and
                ' saved through SalvaDataTable.
                sSql = "SELECT c.Id, c.Controle, c.TaxaServico " & _
                       "FROM Comanda AS c " & _
                       "WHERE (c.Controle = ':' AND c.Id_Conta = @Id_Conta)"
                Dim mTable As DataTable = GetDataTable(cn, sSql, "@Id_Conta", Id_Conta)
                ' Each edited row gets the new fee, and its ':' marker becomes '.', so the rows
                ' stay counted as live movement (not '*').
                For Each mDataRow As DataRow In mTable.Rows
                    mDataRow.Item("TaxaServico") = Taxa
                    mDataRow.Item("Controle") = "."
                Next
                SalvaDataTable(cn, mTable, "Comanda", Nothing, New Object() {"Id"}, Nothing)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "AtribuiNovaTaxaServico")
        End Try
    End Sub


    Private Sub AbrePesquisaConta(ByVal Origem As Integer)
        Dim frm As PesquisaConta

        Try
            ' The search form gets this open connection through its Conexao property, so it must
            ' be open before AbrePesquisa runs.
            m_cn.Open()

            frm = New PesquisaConta
            frm.Conexao = m_cn

            ' A True result means an account was chosen; its code and name fill the box that
            ' matches Origem.
            If frm.AbrePesquisa() Then
                If Origem = 1 Then
                    CodigoConta1_TextBox.Text = frm.Id_Conta.ToString
                    NomeConta1_Label.Text = frm.Nome
                    CodigoConta1_TextBox.Focus()
                Else
                    CodigoConta2_TextBox.Text = frm.Id_Conta.ToString
                    NomeConta2_Label.Text = frm.Nome
                    CodigoConta2_TextBox.Focus()
                End If

                ' dá um tab para forçar a validação da conta
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If

            frm = Nothing

            m_cn.Close()

        Catch ex As Exception
        End Try
    End Sub

End Class
