' A Windows form that moves item rows of the Comanda table from one account to another. The user
' enters or searches for an origin and a destination account, and ContaExiste checks each one and
' fills ListView1 or ListView2 with that account's items. The user then shifts items between the
' two lists with the buttons or by drag and drop. Accept checks the input and permissions, asks
' for an administrator password when required, and then writes back every listed item's account.
' The shared connection m_Cn is opened and closed inside each operation, and the mbCtaExiste flags
' must be set before items can be moved or saved.
Imports System.Data.OleDb

Public Class frmTransfereItens

    ''' <summary>
    ''' Created by AbreConexaoBancoDados in Load and disposed in FormClosed; every other method
    ''' opens it at the start of its work and closes it in a Finally block.
    ''' </summary>
    Private m_Cn As OleDbConnection = Nothing

    ''' <summary>
    ''' The same table is passed to LerDadosComanda for both lists, so loading the origin and the
    ''' destination share it.
    ''' </summary>
    Private dt As New DataTable

    ''' <summary>
    ''' Index 0 is the origin account and index 1 the destination, reached as Origem - 1 where
    ''' Origem is the 1 or 2 stored in the Tag of the code boxes and search buttons; both start
    ''' False and are set only by ContaExiste.
    ''' </summary>
    Private mbCtaExiste(1) As Boolean
    ''' <summary>
    ''' Nine flags filled by GetPermissao and indexed by AtivCmd values.
    ''' </summary>
    Private maPermissao(8) As Boolean

    ''' <summary>
    ''' Passed to LerConfigForm on load and SalvaConfigForm on close; its last value matches the
    ''' width that Formulario_Resize enforces.
    ''' </summary>
    Private maDimensaoForm() As Integer = {20, 50, 510, 1113}

    Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load

        LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

        ' A maximized window is put back to Normal so the fixed width applied in Formulario_Resize
        ' takes effect.
        If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal

        ' The connection is opened here only to read the profile permissions and is closed
        ' straight away; later operations reopen it.
        If AbreConexaoBancoDados(m_Cn, True, Nothing) Then
            LerPermissoes()
            m_Cn.Close()
        End If

        ' Without the permission the form still loads and shows accounts, but Accept is disabled
        ' and the title gets a suffix marking the user as unauthorized.
        If Not PermitidoTransferirItem() Then
            Aceitar_Button.Enabled = False
            MessageBox.Show(My.Resources.F20_MSG_PERMISSAO_TRANSFERIR_ITENS, _
                            My.Resources.F47_TIT_PERMISSAO, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.Text += "   -   " + My.Resources.F47_ME_TEXT_USUARIO_SEM_PERMISSO
        End If

    End Sub

    Private Sub Formulario_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Me.Resize

        ' A minimized window is skipped so its reported size is not forced up to the minimums.
        If Me.WindowState = FormWindowState.Minimized Then Return

        ' When gbLiberarWidthForm is set the width may grow past 1113; otherwise it is pinned at
        ' exactly 1113, and height is always kept at 520 or more.
        If m_Inicial.gbLiberarWidthForm Then
            If Me.Width < 1113 Then Me.Width = 1113
        Else
            Me.Width = 1113
        End If
        If Me.Height < 520 Then Me.Height = 520

    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) _
    Handles Me.FormClosed

        SalvaConfigForm(Me, maDimensaoForm, Nothing)

        m_Cn.Dispose()

    End Sub

    Private Sub Formulario_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles Me.KeyUp

        ' Escape and F10 both close the form, which also saves its layout in FormClosed.
        If e.KeyCode.Equals(Keys.Escape) OrElse
           e.KeyCode.Equals(Keys.F10) Then Close()

    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) _
    Handles Me.HelpRequested

        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Transfere_Itens)

    End Sub

    Private Sub LerPermissoes()

        ' carrega as permissões do Perfil do usuário logado ao Banco
        GetPermissao(maPermissao, 3, Nothing, 0, 1)

    End Sub

    Private Function PermitidoTransferirItem() As Boolean

        PermitidoTransferirItem = maPermissao(AtivCmd.TransferirItem)

    End Function

    Private Sub CodigoConta_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles CodigoConta2_TextBox.KeyPress, CodigoConta1_TextBox.KeyPress

        ' Both code boxes pass each typed character through SoNumero before it reaches the text.
        SoNumero(e.KeyChar, 0, "")

    End Sub

    Private Sub CodigoConta_TextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles CodigoConta2_TextBox.KeyDown, CodigoConta1_TextBox.KeyDown

        ' Enter on a code of 0 opens the account search for that side; any other code is looked
        ' up, and the sent TAB moves focus on, which also fires Leave and looks the account up a
        ' second time.
        If e.KeyCode = Keys.Enter Then
            Dim lId_Conta As Integer = CToInt(DirectCast(sender, TextBox).Text, 0)
            Dim lOrigem As Integer = CType(DirectCast(sender, TextBox).Tag, Integer)
            If lId_Conta = 0 Then
                AbrePesquisaConta(lOrigem)
            Else
                ContaExiste(lId_Conta, lOrigem)
                SendKeys.Send("{TAB}")
            End If
        End If

    End Sub

    Private Sub CodigoConta_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles CodigoConta1_TextBox.Leave, CodigoConta2_TextBox.Leave

        ' Only a positive code is checked, so clearing a box leaves its flag and list as the last
        ' lookup left them.
        Dim lId_Conta As Integer = CToInt(DirectCast(sender, TextBox).Text, 0)
        If lId_Conta > 0 Then ContaExiste(lId_Conta, CType(DirectCast(sender, TextBox).Tag, Integer))

    End Sub

    Private Sub PesquisaConta_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles PesquisaConta2_Button.Click, PesquisaConta1_Button.Click

        AbrePesquisaConta(CType(DirectCast(sender, Button).Tag, Integer))

    End Sub

    ''' <summary>
    ''' Looks up an active account (Desativada = 0) by id, records the result in mbCtaExiste(Origem
    ''' - 1), shows the name or a not-found message, and loads that account's items into the
    ''' matching list. Example: Origem 2 with a deactivated id 15 sets mbCtaExiste(1) False, puts
    ''' the message on NomeConta2_Label, and still calls LerDadosComanda for id 15 into ListView2.
    ''' </summary>
    Private Function ContaExiste(ByVal Id_Conta As Integer, ByVal Origem As Integer) As Boolean

        ContaExiste = True

        Dim lSQL As String

        Try

            m_Cn.Open()

            Dim lNome As Object = Nothing
            Dim lResultado As Boolean = False

            lSQL = "SELECT Nome " & _
                   "FROM Contas " & _
                   "WHERE (Desativada = 0 AND " & _
                   "       Id_Conta = @Id_Conta)"

            Using lCmd As New OleDbCommand()

                lCmd.Connection = m_Cn
                lCmd.CommandType = CommandType.Text
                lCmd.CommandText = lSQL
                lCmd.Parameters.AddWithValue("@Id_Conta", Id_Conta)

                ' RegistroExiste receives lNome and provides the Nome shown below when the row is
                ' found.
                lResultado = RegistroExiste(lCmd, lSQL, lNome)

            End Using

            If Not lResultado Then
                lNome = My.Resources.F47_CONTA_NAO_EXISTE_OU_DESATIVADA
                mbCtaExiste(Origem - 1) = False
                ContaExiste = False
            Else
                mbCtaExiste(Origem - 1) = True
            End If

            If Origem = 1 Then
                NomeConta1_Label.Text = lNome.ToString
                LerDadosComanda(m_Cn, dt, ListView1, Id_Conta, 1)
            Else
                NomeConta2_Label.Text = lNome.ToString
                LerDadosComanda(m_Cn, dt, ListView2, Id_Conta, 1)
            End If

        Catch ex As Exception
            ' Any error marks that side as not valid, which blocks moving and Accept until a later
            ' lookup succeeds.
            mbCtaExiste(Origem - 1) = False
            ContaExiste = False
            MessageBox.Show(ex.Message, "frmTransfereItens.ContaExiste")
        Finally
            m_Cn.Close()
        End Try

    End Function

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Cancelar_Button.Click

        Me.Close()

    End Sub

    Private Sub Aceitar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Aceitar_Button.Click

        Dim lId_Conta1 As Integer = CToInt(CodigoConta1_TextBox.Text, 0)
        Dim lId_Conta2 As Integer = CToInt(CodigoConta2_TextBox.Text, 0)

        ' DadosOK runs first so the permission check only sees two distinct, validated, non-zero
        ' accounts.
        If Not DadosOK(lId_Conta1, lId_Conta2) Then Exit Sub

        If Not PermitidoTransfItensEntreContas(lId_Conta1, lId_Conta2) Then Exit Sub

        Try

            m_Cn.Open()

            Using lCmd As New OleDbCommand()

                lCmd.Connection = m_Cn

                ' Testa se o usuário deve informar senha
                ' Para excluir Item Lançado
                Dim lSQL As String = "SELECT ExigirSenhaExcluirProd " & _
                                     "FROM Parametros " & _
                                     "WHERE Id = 1"
                ' The password check runs only when the single Parametros row with Id 1 has
                ' ExigirSenhaExcluirProd set.
                Dim lSenhaExcluirProd As Boolean = CBool(GetFirstColumn(lCmd, lSQL, 0))

                If lSenhaExcluirProd Then
                    Dim lImpressaOrig As Boolean
                    Dim lImpressaDest As Boolean = False

                    lSQL = "SELECT Impressa " & _
                           "FROM Contas " & _
                           "WHERE Id_Conta = @Id_Conta"
                    lCmd.Parameters.AddWithValue("@Id_Conta", lId_Conta1)

                    lImpressaOrig = CBool(GetFirstColumn(lCmd, lSQL, 0))

                    ' One printed account is enough to need the password, so the destination is
                    ' read only when the origin is not printed; the same parameter is reused with
                    ' a new value.
                    If Not lImpressaOrig Then
                        lCmd.Parameters("@Id_Conta").Value = lId_Conta2
                        lImpressaDest = CBool(GetFirstColumn(lCmd, lSQL, 0))
                    End If

                    If lImpressaOrig OrElse
                       lImpressaDest Then

                        If Not SenhaAdminPrincipal.SenhaOk(m_Cn) Then

                            MessageBox.Show(My.Resources.F47_MSG_SO_ADM_PRINC_PODE_TRANSFERIR, _
                                            My.Resources.F20_TIT_SENHA_ADM_PRINCIPAL, _
                                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                            ' An empty message aborts the transfer before any row is written, and
                            ' the Catch shows nothing for an empty message, so the user sees only
                            ' the password warning.
                            Throw New System.Exception(String.Empty)

                        End If

                    End If

                End If

                ' Cleared because @Id_Conta may already exist from the password branch; OleDb
                ' binds parameters by position, so @Id_Conta must come before @Id to match the SET
                ' then WHERE order.
                lCmd.Parameters.Clear()
                lCmd.Parameters.AddWithValue("@Id_Conta", 0)
                lCmd.Parameters.AddWithValue("@Id", 0)
                lSQL = "UPDATE Comanda " & _
                       "SET Id_Conta = @Id_Conta " & _
                       "WHERE Id = @Id"
                Dim lItem As ListViewItem
                ' Every item still in each list is written, not only the moved ones: ListView1
                ' items get the origin id and ListView2 items the destination id, using the
                ' Comanda Id kept in each item's Tag.
                For Each lItem In ListView1.Items
                    lCmd.Parameters("@Id_Conta").Value = lId_Conta1
                    lCmd.Parameters("@Id").Value = lItem.Tag
                    ExecutaSQL(lCmd, lSQL, True)
                Next

                For Each lItem In ListView2.Items
                    lCmd.Parameters("@Id_Conta").Value = lId_Conta2
                    lCmd.Parameters("@Id").Value = lItem.Tag
                    ExecutaSQL(lCmd, lSQL, True)
                Next

                Dim lQtReg1 As Integer
                Dim lQtReg2 As Integer

                ' Counts what each account holds after the updates so its Aberta flag reflects the
                ' new state.
                lCmd.Parameters.Clear()
                lSQL = "SELECT Count(Id) AS QtReg " & _
                       "FROM Comanda " & _
                       "WHERE Id_Conta = @Id_Conta"
                lCmd.Parameters.AddWithValue("@Id_Conta", lId_Conta1)
                lQtReg1 = CInt(GetFirstColumn(lCmd, lSQL, 0))
                lCmd.Parameters("@Id_Conta").Value = lId_Conta2
                lQtReg2 = CInt(GetFirstColumn(lCmd, lSQL, 0))

                lCmd.Parameters.Clear()
                ' @Aberta is added before @Id_Conta to follow the statement's order. Example: if
                ' the origin ends with 0 rows, Aberta becomes False and DataIniMov is set to Null;
                ' a destination with 3 rows gets Aberta True and keeps DataIniMov.
                lCmd.Parameters.AddWithValue("@Aberta", lQtReg1 <> 0)
                lCmd.Parameters.AddWithValue("@Id_Conta", lId_Conta1)

                If lQtReg1 = 0 Then
                    lSQL = "UPDATE Contas SET Aberta = @Aberta, " & _
                                             "DataIniMov = Null " & _
                           "WHERE Id_Conta = @Id_Conta"
                Else
                    lSQL = "UPDATE Contas SET Aberta = @Aberta " & _
                           "WHERE Id_Conta = @Id_Conta"
                End If
                ExecutaSQL(lCmd, lSQL, True)

                lCmd.Parameters("@Aberta").Value = lQtReg2 <> 0
                lCmd.Parameters("@Id_Conta").Value = lId_Conta2

                If lQtReg2 = 0 Then
                    lSQL = "UPDATE Contas SET Aberta = @Aberta, " & _
                                             "DataIniMov = Null " & _
                           "WHERE Id_Conta = @Id_Conta"
                Else
                    lSQL = "UPDATE Contas SET Aberta = @Aberta " & _
                           "WHERE Id_Conta = @Id_Conta"
                End If
                ExecutaSQL(lCmd, lSQL, True)

            End Using

            m_Cn.Close()

            MessageBox.Show(My.Resources.F47_MSG_TRANSF_ITENS_PROCESSADA, _
                            My.Resources.F20_TIT_TRANSF_ENTRE_CONTAS, _
                            MessageBoxButtons.OK)

        Catch ex As Exception
            ' An empty message means the password refusal was already reported.
            If ex.Message <> String.Empty Then MessageBox.Show(ex.Message, "frmTransfereItens.Aceitar_Button_Click")
        Finally
            ' Closes a connection left open when an exception skipped the Close inside the Try.
            If m_Cn.State <> ConnectionState.Closed Then m_Cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: both codes non-zero, both flags set by ContaExiste, then the
    ''' two codes different. The first failure shows its message, focuses the relevant box and
    ''' returns False.
    ''' </summary>
    Private Function DadosOK(ByVal Id_Conta1 As Integer, ByVal Id_Conta2 As Integer) As Boolean

        DadosOK = False

        If Id_Conta1 = 0 Then
            MessageBox.Show("Selecione a conta de origem", "Conta Origem")
            CodigoConta1_TextBox.Focus()
            Exit Function
        End If

        If Id_Conta2 = 0 Then
            MessageBox.Show("Selecione a conta de destino", "Conta Destino")
            CodigoConta2_TextBox.Focus()
            Exit Function
        End If

        If Not mbCtaExiste(0) Then
            MessageBox.Show("Código da conta de origem não existe ou está desativada", "Código Conta 1")
            CodigoConta1_TextBox.Focus()
            Exit Function
        End If

        If Not mbCtaExiste(1) Then
            MessageBox.Show("Código da conta de destino não existe ou está desativada", "Código Conta 2")
            CodigoConta2_TextBox.Focus()
            Exit Function
        End If

        If Id_Conta1 = Id_Conta2 Then
            MessageBox.Show("As contas não pode ser iguais.", "Código Contas Iguais")
            CodigoConta1_TextBox.Focus()
            Exit Function
        End If

        DadosOK = True

    End Function

#Region "Move Item Entre Contas"
    Private Sub MoveDireita_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MoveDireita_Button.Click

        ' Moving is allowed only after both accounts have been validated. Each item is removed
        ' from its own list before being added, because a ListViewItem cannot belong to two
        ' ListView controls at once.
        If mbCtaExiste(0) AndAlso _
           mbCtaExiste(1) Then
            For Each lItem As ListViewItem In Me.ListView1.SelectedItems
                lItem.ListView.Items.Remove(lItem)
                Me.ListView2.Items.Add(lItem)
            Next
        End If

    End Sub

    Private Sub MoveEsquerda_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MoveEsquerda_Button.Click

        If mbCtaExiste(0) AndAlso _
           mbCtaExiste(1) Then
            For Each lItem As ListViewItem In Me.ListView2.SelectedItems
                lItem.ListView.Items.Remove(lItem)
                Me.ListView1.Items.Add(lItem)
            Next
        End If

    End Sub

    Private Sub MoveDireitaTodos_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MoveDireitaTodos_Button.Click

        If mbCtaExiste(0) AndAlso _
           mbCtaExiste(1) Then
            For Each lItem As ListViewItem In Me.ListView1.Items
                lItem.ListView.Items.Remove(lItem)
                Me.ListView2.Items.Add(lItem)
            Next
        End If

    End Sub

    Private Sub MoveEsquerdaTodos_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MoveEsquerdaTodos_Button.Click

        If mbCtaExiste(0) AndAlso _
           mbCtaExiste(1) Then
            For Each lItem As ListViewItem In Me.ListView2.Items
                lItem.ListView.Items.Remove(lItem)
                Me.ListView1.Items.Add(lItem)
            Next
        End If

    End Sub

    ' Permite que os ListView funcionem como "origem" de drag and drop
    Private Sub ListView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) _
    Handles ListView1.ItemDrag, ListView2.ItemDrag

        ' Drag only starts from a ListView once both accounts are validated.
        If sender Is Nothing Then Exit Sub
        If Not TypeOf sender Is ListView Then Exit Sub

        ' Verifica se as contas já foram informadas
        If Not mbCtaExiste(0) Then Exit Sub
        If Not mbCtaExiste(1) Then Exit Sub

        ' um vetor para armazenar os items selecionados
        Dim lItens(DirectCast(sender, ListView).SelectedItems.Count - 1) As ListViewItem
        Dim liIndex As Integer = 0

        ' pega os items selecionados e adiciona no vetor de items
        Dim lItem As ListViewItem
        For Each lItem In DirectCast(sender, ListView).SelectedItems
            lItens(liIndex) = lItem
            liIndex += 1
        Next

        DirectCast(sender, ListView).DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", lItens), DragDropEffects.Move)

    End Sub

    Private Sub ListView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
    Handles ListView1.DragEnter, ListView2.DragEnter

        ' Verifica se o DragEnter pode processar o Drop
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") _
        AndAlso (e.AllowedEffect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' permite o drop de items selecionados
            e.Effect = DragDropEffects.Move
        Else
            ' caso contrário, não permite
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub ListView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
    Handles ListView1.DragDrop, ListView2.DragDrop

        ' Verifica se o DragDrop pode processar o Drop
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") _
        AndAlso (e.AllowedEffect And DragDropEffects.Move) = DragDropEffects.Move Then

            ' vetor de ListViewItem para os items que serão transferidos
            ' Este vetor contém todos os items selecionados
            Dim lItemArr() As ListViewItem = DirectCast(e.Data.GetData("System.Windows.Forms.ListViewItem()"), ListViewItem())

            ' movendo cada item selecionado para o listview de destino
            ' no caso, o listview que recebeu o drop
            Dim lItem As ListViewItem
            For Each lItem In lItemArr

                ' verifica se o listview de origem é o mesmo que o listview
                ' que recebeu o drop. Se for diferente...
                If Not lItem.ListView.Name.Equals(DirectCast(sender, System.Windows.Forms.ListView).Name) Then

                    ' Each pass removes the first selected item of the other list; because the
                    ' dragged array was built in selection order, the items are removed in the
                    ' same order they are added.
                    If sender Is ListView1 Then
                        ListView2.Items.Remove(ListView2.SelectedItems(0))
                    Else
                        ListView1.Items.Remove(ListView1.SelectedItems(0))
                    End If

                    ' ...adiciona o item no listview de destino
                    DirectCast(sender, System.Windows.Forms.ListView).Items.Add(lItem)

                End If

            Next

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Opens the search dialog on the shared connection. On a choice, it fills the code and name
    ''' for side Origem, focuses that code box and queues a TAB. The queued key is handled after
    ''' this method has closed the connection, so the resulting Leave runs ContaExiste, which
    ''' reopens it, sets the flag and loads the list.
    ''' </summary>
    Private Sub AbrePesquisaConta(ByVal Origem As Integer)

        Try

            m_Cn.Open()

            Dim lPesquisaConta As New PesquisaConta
            lPesquisaConta.Conexao = m_Cn
            If lPesquisaConta.AbrePesquisa Then
                If Origem = 1 Then
                    CodigoConta1_TextBox.Text = lPesquisaConta.Id_Conta.ToString
                    NomeConta1_Label.Text = lPesquisaConta.Nome
                    CodigoConta1_TextBox.Focus()
                Else
                    CodigoConta2_TextBox.Text = lPesquisaConta.Id_Conta.ToString
                    NomeConta2_Label.Text = lPesquisaConta.Nome
                    CodigoConta2_TextBox.Focus()
                End If
                SendKeys.Send("{TAB}")
            End If
            lPesquisaConta = Nothing

            m_Cn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmTransfereItens.AbrePesquisaConta")
        Finally
            If m_Cn.State <> ConnectionState.Closed Then m_Cn.Close()
        End Try

    End Sub

    ' Dupla Verificação
    Private Function PermitidoTransfItensEntreContas(Id_Conta_Orig As Integer, Id_Conta_Dest As Integer) As Boolean

        ' Passes the connection and both account ids to VerificaPermissao for a second permission
        ' check, made only when Accept is pressed.
        Dim lVerificaPermissao As New VerificaPermissao
        Return lVerificaPermissao.PermitidoTransfItensEntreContas(m_Cn, Id_Conta_Orig, Id_Conta_Dest)

    End Function

End Class
