' A form that lists the accounts from the Contas table in a ListView and lets the user act on the
' selected one. With mi_Origem = 99 it lists only open accounts that have comandas, and activating
' one issues its coupon; any other origin hands the activated item to SelecFormComanda. m_Cn is
' opened only for each database step and closed again. Timer1 reloads the list, Timer2 flags
' accounts with no movement and Timer3 closes the form; user activity restarts Timer1 and Timer3.
' The context menu offers summary, coupon printing, transfer and an in-place rename.
Option Explicit On

Imports System.Data.OleDb
Public Class frmQuadroContas
    Private m_Cn As OleDbConnection
    ''' <summary>
    ''' The setters only store values. The Shown handler reads mi_Origem and the waiter fields, so
    ''' they must be set before the form is shown.
    ''' </summary>
    Private mi_Origem As Integer = 0
    Private m_IdGarcom As Integer = 0
    Private m_NomeGarcom As String = String.Empty
    Private mbApresQuadroContasOA As Boolean = False
    Private mb_ShowMultiplasComandas As Boolean = False
    Private mi_TempoAlertaCtaSemMov As Integer = 0
    ''' <summary>
    ''' Window position and size, indexed through PropFrm. Filled by LerConfigForm in Load, saved by
    ''' SalvaConfigForm in FormClosed, and reapplied by WndProc.
    ''' </summary>
    Private maDimensaoForm() As Integer = {20, 50, 550, 850}
    ''' <summary>
    ''' Base caption that ApresentaDadosGarcom appends the waiter or operator to. Load reads it
    ''' again once the form's own text is in place, so appending never stacks on an earlier suffix.
    ''' </summary>
    Private msFormText As String = Me.Text
    Private IndexLstView As Integer = -1
    ''' <summary>
    ''' IdContaRenomear and IndexLstView hold the account being renamed. IndexLstView &gt; -1 means
    ''' a rename is in progress.
    ''' </summary>
    Private IdContaRenomear As Object = Nothing

    Public WriteOnly Property Origem() As Integer
        Set(ByVal Value As Integer)
            mi_Origem = Value
        End Set
    End Property

    Public WriteOnly Property Id_Garçom() As Integer
        Set(ByVal Value As Integer)
            m_IdGarcom = Value
        End Set
    End Property

    Public WriteOnly Property Nome_Garçom() As String
        Set(ByVal Value As String)
            m_NomeGarcom = Value
        End Set
    End Property

    ''' <summary>
    ''' Positions of a list item's subitems. xNome is 0, so SubItems(xNome) is the item's own Text,
    ''' which the rename updates directly.
    ''' </summary>
    Private Enum eSubItem
        xNome
        xTxServ
        xImpressa
        xAberta
        xStatus
        xTotal
    End Enum

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = &H112 Then
            ' On this system message and WParam value, the stored position and size are reapplied
            ' before the base handler runs.
            If m.WParam = New IntPtr(&HF120) Then
                Me.Location = New Point(maDimensaoForm(PropFrm.xLeft), maDimensaoForm(PropFrm.xTop))
                Me.Size = New Size(maDimensaoForm(PropFrm.xWidth), maDimensaoForm(PropFrm.xHeight))
            End If
        End If

        MyBase.WndProc(m)
    End Sub

    Private Sub frmQuadroContas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Conta_ico

        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)
        Try
            If AbreConexaoBancoDados(m_Cn, True, Nothing) Then
                'COR  DE FUNDO 
                Dim scorListView As String = "192;255;255"
                ConfigFrmCtas.DadosConfiguracao(m_Cn, Me.Timer1, Me.Timer2, Me.Timer3, Me.mi_Origem, Me.mi_TempoAlertaCtaSemMov,
                                                     Me.mb_ShowMultiplasComandas, Me.mbApresQuadroContasOA, scorListView)
                Try
                    Me.ListView1.BackColor = Oper_Color.ConverteRGBColor(scorListView)
                Catch ex As Exception
                    'Continue
                End Try
                ' Menu permissions are applied only for a user level above zero. Otherwise the
                ' menu items keep their designer state.
                If m_Inicial.gidNivel > 0 Then
                    ConfigPermissoes(m_Cn)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmQuadroContas_Load")
        Finally
            ' The connection is closed even on success. CarregaContas and each later step reopen
            ' it for their own work.
            m_Cn.Close()
        End Try

        msFormText = Me.Text

        CarregaContas()
    End Sub

    Private Sub frmQuadroContas_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Origin 99 is coupon mode: it has no waiter, only a different caption. Origin 1 locks
        ' frmSelecaoGarcom while this form is open, and FormClosed unlocks it.
        If mi_Origem <> 99 Then
            If mi_Origem = 1 Then
                frmSelecaoGarcom.Enabled = False
            End If
            ' With no waiter passed in, the session's waiter is used, and its name is looked up in
            ' Garcons.
            If m_IdGarcom = 0 Then
                If m_Inicial.gidGarcom > 0 Then
                    m_IdGarcom = m_Inicial.gidGarcom
                    Dim sSql = String.Format("SELECT Nome FROM Garcons WHERE Id_Garcom = {0}", m_Inicial.gidGarcom)
                    Dim obj = Nothing
                    If RegistroExiste(sSql, obj, Nothing) Then
                        m_NomeGarcom = obj.ToString
                    End If
                End If
            End If
            ApresentaDadosGarcom()
        Else
            Me.Text = "Emissão do cupom da conta"
            Me.BringToFront()
        End If
    End Sub

    Private Sub frmQuadroContas_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode.Equals(Keys.F10) Then
            Me.Close()
        End If
    End Sub

    Private Sub frmQuadroContas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)
        If mi_Origem = 1 Then
            frmSelecaoGarcom.Enabled = True
        End If
        m_Cn.Dispose()
        Me.Dispose()
    End Sub

    Private Sub frmQuadroContas_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Quadro_de_Contas)
    End Sub

    Private Sub frmQuadroContas_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Only timers whose Tag is above zero are started. Deactivate stops Timer2 and Timer3 but
        ' leaves Timer1 refreshing in the background.
        If CInt(Me.Timer1.Tag) > 0 Then
            Me.Timer1.Start()
        End If
        If CInt(Me.Timer2.Tag) > 0 Then
            Me.Timer2.Start()
        End If
        If CInt(Me.Timer3.Tag) > 0 Then
            Me.Timer3.Start()
        End If
    End Sub

    Private Sub frmQuadroContas_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Me.Timer2.Stop()
        Me.Timer3.Stop()
    End Sub

    Public Sub ApresentaDadosGarcom()
        ' Example: base caption "Contas" with waiter "Ana" gives "Contas   -   " + the upper-cased
        ' waiter title + two spaces + "Ana". Without a waiter, the logged user's name is shown
        ' with the no-waiter label in parentheses.
        Dim sForm As String = msFormText & "   -   "
        Dim sNome As String
        If m_IdGarcom > 0 Then
            sNome = m_NomeGarcom
            sForm &= (My.Resources.Resources.R01_TIT_GARCOM).Trim.ToUpper & Space(2) & sNome
        Else
            sNome = m_Inicial.gsNomeUsuario
            sForm &= My.Resources.Resources.F35_TIT_OPERADOR & Space(2) & sNome & "    *    (" & My.Resources.Resources.F35_TIT_SEM_GARCOM & ")"
        End If
        Me.Text = sForm
        Me.BringToFront()
    End Sub

    ' Mono activates a list item (OneClick) with the right button too, before the context menu opens;
    ' Windows only with the left one. The right button held on the list is noted from down to up.
    Private mbBotaoDireito As Boolean

    Private Sub ListView1_MouseDownUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown, ListView1.MouseUp
        ' Reads the global button state rather than e.Button, so the flag follows whether the
        ' right button is currently pressed.
        mbBotaoDireito = (Control.MouseButtons And MouseButtons.Right) = MouseButtons.Right
    End Sub

    Private Sub ListView1_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.ItemActivate
        If mbBotaoDireito Then Exit Sub
        SelecionaOpcaoForm()
        ' Activating an item counts as use, so it restarts both the refresh and the inactivity
        ' timers.
        ZeraTimer()
    End Sub

    Private Sub SelecionaOpcaoForm()
        If mi_Origem = 99 Then
            ' No state filter is applied here. In coupon mode the query already lists only open
            ' accounts with comandas.
            EmiteCupomConta(CInt(Me.ListView1.SelectedItems(0).Tag))
        Else
            SelecFormComanda.SelecionaViaListView(m_Cn, Me.ListView1, mi_Origem, m_IdGarcom, m_NomeGarcom, mb_ShowMultiplasComandas, Me.WindowState)
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        ZeraTimer()
    End Sub

    Private Sub ListView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
        ' Mouse movement only postpones the inactivity close. It does not delay the 30 s refresh.
        ' Mono also sends MouseMove to the list under a resting pointer each time the list is rebuilt
        ' (the refresh timer): only a move to another point counts as use.
        Static ultimo As Point
        If e.Location = ultimo Then Exit Sub
        ultimo = e.Location
        ZeraTimer(3)
    End Sub

    Private Sub EmiteCupomConta(ByVal id_conta As Integer)
        ' The list is reloaded only when the coupon dialog returns OK.
        If CupomContaNormal(id_conta) = System.Windows.Forms.DialogResult.OK Then
            Me.RefrescaContas()
        End If
    End Sub

    Private Sub CarregaContas(Optional ByVal origem As Integer = 0)
        Dim dt As DataTable
        Dim sSql As String

        Try
            m_Cn.Open()
            sSql = geraComandoSQL()
            ' Only accounts with Id_Conta below 100000 are listed: an account with Id 100000 is
            ' left out, and 99999 is shown. Any error is swallowed and the list stays as it was.
            dt = GetDataTable(m_Cn, sSql, New Object() {"@MaiorIdConta", 100000})

            CarregaListViewContas(Me.ListView1, dt, MDIParent1.ImageList_Contas, origem)

            dt.Dispose()

        Catch ex As Exception
            'Continue
        Finally
            Try
                m_Cn.Close()
            Catch ex As Exception

            End Try
        End Try

    End Sub

    Private Function geraComandoSQL() As String
        Dim sOrder As String
        Dim sSql As String
        If mi_Origem = 99 Then
            ' Coupon mode needs an open, active, visible account that has at least one Comanda row
            ' whose controle is not '*'. The other query also lists closed accounts.
            sSql = "SELECT Id_Conta, Nome, TaxaServico, Aberta, Impressa, FecharConta, Status FROM Contas " &
                    " WHERE (Aberta AND NOT Desativada AND NOT Ocultar AND Id_Conta < @MaiorIdConta)" &
                    " AND Id_Conta IN (Select id_conta From Comanda Where controle <> '*')"
        Else
            sSql = "SELECT Id_Conta, Nome, TaxaServico, Aberta, Impressa, FecharConta, Status FROM Contas " &
                    " WHERE (Desativada = 0 AND Ocultar = 0 AND Id_Conta < @MaiorIdConta)"

        End If
        ' The option read in Load chooses between ordering by name and ordering by account number.
        If mbApresQuadroContasOA Then
            sOrder = " ORDER BY Nome"
        Else
            sOrder = " ORDER BY Id_Conta"
        End If

        sSql &= sOrder
        Return sSql
    End Function

    Public Sub RefrescaContas(Optional ByVal origem As Integer = 0)
        ' Public entry point so callers can reload the list. origem is passed through to
        ' CarregaListViewContas.
        CarregaContas(origem)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If CInt(Me.Timer1.Tag) > 0 Then
            RefrescaContas()
            ' The no-movement alert runs right after the reload, so it works on the list just
            ' loaded. It runs only when a positive time was configured.
            If mi_TempoAlertaCtaSemMov > 0 Then
                ListViewContas.AlertaContaSemMovimento(m_Cn, Me.ListView1, mi_TempoAlertaCtaSemMov)
            End If
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If CInt(Me.Timer2.Tag) > 0 Then
            ListViewContas.AlertaContaSemMovimento(m_Cn, Me.ListView1, mi_TempoAlertaCtaSemMov)
        End If
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Timer3 is the inactivity close. Activity restarts it through ZeraTimer, and Deactivate
        ' stops it.
        Me.Close()
    End Sub

    ''' <summary>
    ''' 0 restarts Timer1 and Timer3, 1 only Timer1, and 3 only Timer3. A timer that is not running
    ''' stays stopped, and Timer2 is never touched here.
    ''' </summary>
    Private Sub ZeraTimer(Optional ByVal iQualTimer As Integer = 0)

        If iQualTimer = 1 OrElse iQualTimer = 0 Then
            With Me.Timer1
                If .Enabled Then
                    .Stop()
                    .Start()
                End If
            End With
        End If
        If iQualTimer = 3 OrElse iQualTimer = 0 Then
            With Me.Timer3
                If .Enabled Then
                    .Stop()
                    .Start()
                End If
            End With
        End If

    End Sub

    Private Sub ConfigPermissoes(ByRef cn As OleDbConnection)
        ' Nine flags filled for permission group 3 and indexed by AtivCmd. Only printing and
        ' transfer are read.
        Dim bPermissoes(8) As Boolean
        ReservaPermissao.GetPermissao(bPermissoes, 3)

        ' 11 Reserva Pode Emitir Cupom
        Me.Imprimir_ToolStripMenuItem.Enabled = bPermissoes(AtivCmd.ImprimirCupom)
        ' 01 Reserva Pode Transferir Conta Mae
        Me.TransfereConta_ToolStripMenuItem.Enabled = bPermissoes(AtivCmd.TransferirConta)

        Dim bCad(3) As Boolean
        ' The rename entries need the update permission on the accounts register for the user's
        ' level and role.
        LerPermissaoCadastro(cn, m_Inicial.gidNivel, m_Inicial.gidPapel, enAtividade.Manutencao_geral_cadastro_de_contas, bCad)
        Me.NomeConta_ToolStripMenuItem.Enabled = bCad(xUpdate)
        Me.NomeConta_ToolStripTextBox.Enabled = bCad(xUpdate)
    End Sub

    Private Sub Resumo_ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Resumo_ToolStripMenuItem.Click

        Dim id_conta As Integer = -1
        Dim nomeconta As String = String.Empty
        ' Acts only when the result is above zero. It is -1 with no selection, and 0 for a closed,
        ' in-operation or impressa2 item.
        ItemSelectIdContaNome(id_conta, nomeconta)

        If id_conta > 0 Then
            ResumoConta(id_conta, nomeconta)
        End If

    End Sub

    Private Sub Imprimir_ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Imprimir_ToolStripMenuItem.Click

        Dim id_conta As Integer = -1
        Dim nomeconta As String = String.Empty
        ItemSelectIdContaNome(id_conta)
        If id_conta > 0 Then
            ' Key preview is off while the coupon dialog runs. The two DoEvents let pending key
            ' messages drain before it is restored, so a key still in the queue does not reach the
            ' form's F10 close.
            Me.KeyPreview = False
            If CupomContaNormal(id_conta) = System.Windows.Forms.DialogResult.OK Then
                Me.RefrescaContas()
            End If
            My.Application.DoEvents()
            My.Application.DoEvents()
            Me.KeyPreview = True
        End If

    End Sub

    Private Sub TransfereConta_ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TransfereConta_ToolStripMenuItem.Click

        Dim id_conta As Integer = -1
        Dim nomeconta As String = String.Empty
        ItemSelectIdContaNome(id_conta, nomeconta)

        If id_conta > 0 Then
            TransfereConta(id_conta, nomeconta, 0)
        End If

    End Sub

    Private Sub NomeConta_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NomeConta_ToolStripMenuItem.Click
        If Me.ListView1.SelectedItems.Count > 0 Then

            ' Setting Text here fires TextChanged while IndexLstView is still -1, so the Tag stays
            ' empty. Only later typing arms the save.
            Me.NomeConta_ToolStripTextBox.Text = Me.ListView1.SelectedItems(0).SubItems(eSubItem.xNome).Text
            Me.NomeConta_ToolStripTextBox.Tag = Nothing

            Me.NomeConta_ToolStripTextBox.Visible = True

            ' The account Id and index are stored after the text is filled, which is why the
            ' prefill above does not count as an edit.
            IdContaRenomear = Me.ListView1.SelectedItems(0).Tag
            IndexLstView = Me.ListView1.SelectedItems(0).Index

            ' The menu, closed by the click, is shown again once the click is over, with the focus in
            ' the text box, so the name can be typed into it.
            Me.BeginInvoke(New MethodInvoker(Sub()
                                                 Me.ContextMenuStrip1.Visible = True
                                                 Me.NomeConta_ToolStripTextBox.Focus()
                                                 Me.NomeConta_ToolStripTextBox.SelectAll()
                                             End Sub))
        End If
    End Sub

    Private Sub NomeConta_ToolStripTextBox_TextChanged(sender As Object, e As EventArgs) Handles NomeConta_ToolStripTextBox.TextChanged
        If IndexLstView > -1 Then
            ' The Tag carries the account Id only once the user has typed. It is the signal that
            ' SalvaNomeContaMenuContexto needs.
            Me.NomeConta_ToolStripTextBox.Tag = IdContaRenomear
        End If
    End Sub

    Private Sub NomeConta_ToolStripTextBox_LostFocus(sender As Object, e As EventArgs) Handles NomeConta_ToolStripTextBox.LostFocus
        SalvaNomeContaMenuContexto()
    End Sub

    Private Sub NomeConta_ToolStripTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles NomeConta_ToolStripTextBox.KeyDown
        ' Enter ends the name as leaving the box does, and Esc drops it (under Mono the box keeps the
        ' focus on both keys).
        If e.KeyCode = Keys.Escape Then Me.NomeConta_ToolStripTextBox.Tag = Nothing
        ' Both keys end the edit. The text is kept as typed even when Esc discards it, because the
        ' cleared Tag means nothing is written.
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then SalvaNomeContaMenuContexto()
    End Sub

    Private Sub SalvaNomeContaMenuContexto()
        ' Nothing is saved unless the text changed after the menu item opened it. Leaving focus
        ' with the name untouched writes nothing and closes the menu.
        If IsNothing(Me.NomeConta_ToolStripTextBox.Tag) Then
            Me.ContextMenuStrip1.Close()
            Exit Sub
        End If
        Try
            Me.m_Cn.Open()
            Dim sSql = "UPDATE Contas SET Nome = @Nome WHERE Id_Conta = @Id_Conta"
            Dim aParam() As Object = {"@Nome", Me.NomeConta_ToolStripTextBox.Text,
                                      "@Id_Conta", Me.NomeConta_ToolStripTextBox.Tag}
            Oper_Dados.ExecutaSQL(Me.m_Cn, sSql, aParam)

            If IndexLstView > -1 Then
                For Each item As ListViewItem In Me.ListView1.Items
                    ' Tags are compared with Object.Equals, because both hold the boxed account
                    ' Id.
                    If Object.Equals(item.Tag, Me.NomeConta_ToolStripTextBox.Tag) Then item.Text = Me.NomeConta_ToolStripTextBox.Text
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmQuadroContas.SalvaNomeContaMenuContexto")
        Finally
            Me.m_Cn.Close()
            Me.ContextMenuStrip1.Close()
        End Try

    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' With no item selected, the menu does not open, so its commands always have a selected
        ' item.
        If Me.ListView1.SelectedItems.Count = 0 Then e.Cancel = True
    End Sub

    Private Sub ContextMenuStrip1_Closed(sender As Object, e As ToolStripDropDownClosedEventArgs) Handles ContextMenuStrip1.Closed
        If IndexLstView > -1 Then
            ' IndexLstView is reset first, so clearing the text below fires TextChanged without
            ' arming the Tag again.
            IndexLstView = -1
            Me.NomeConta_ToolStripTextBox.Visible = False
            Me.NomeConta_ToolStripTextBox.Tag = Nothing
            Me.NomeConta_ToolStripTextBox.Text = String.Empty
        End If

    End Sub

    Private Sub ItemSelectIdContaNome(ByRef id_conta As Integer, Optional ByRef nomeconta As String = "")
        id_conta = -1
        If Me.ListView1.SelectedItems.Count > 0 Then
            Dim item As ListViewItem

            item = Me.ListView1.SelectedItems(0)

            ' These image keys mark items the menu commands must not act on. Such an item gives 0
            ' instead of its Id.
            If Not item.ImageKey = "fechada" AndAlso Not item.ImageKey = "operacao" _
                                            AndAlso Not item.ImageKey = "impressa2" Then
                id_conta = CInt(item.Tag)
                nomeconta = item.SubItems(eSubItem.xNome).Text
            Else
                id_conta = 0
            End If
        End If

    End Sub


End Class
