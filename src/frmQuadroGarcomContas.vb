''' <summary>
''' Shows waiters in ListView1 and open accounts in ListView2, and passes the chosen waiter and
''' activated account to SelecFormComanda to select an order. Load opens the shared connection m_cn,
''' reads settings and permissions, fills both lists and closes it; later handlers open and close
''' m_cn around each database use. The account list stays disabled until a waiter is clicked. Timer3
''' disables it again, and any list activity restarts that timer. Timer1 reloads the accounts and
''' Timer2 raises idle-account alerts, and the timers run only while the form is active. Window
''' bounds and splitter position are read at load and saved on close.
''' </summary>
Public Class frmQuadroGarcomContas
    ''' <summary>
    ''' Appended to Me.Name to form the config key, e.g.
    ''' "frmQuadroGarcomContas.SplitContainer1.SplitterDistance".
    ''' </summary>
    Private Const kSplitterDistance As String = ".SplitContainer1.SplitterDistance"

#Region "Dimensão e Localização do Formulário"
    ' Status do formulário antes de ir para segundo plano - Minimizado, Maximizado, Normal
    ' Localização                                         Altura               Largura   
    Dim maDimensaoForm() As Integer = {20,               50,                  540,      1013}

    ''' <summary>
    ''' Default of 250, replaced by the stored value at load, updated while dragging and written
    ''' back on close.
    ''' </summary>
    Dim miSplitterDistance As Integer = 250
#End Region
    ''' <summary>
    ''' Shared by every handler; Load leaves it closed, so later callers must open it and close it
    ''' again.
    ''' </summary>
    Dim m_cn As OleDb.OleDbConnection = Nothing

    ''' <summary>
    ''' Starts at 3 and is handed to the settings reader and to SelecionaViaListView.
    ''' </summary>
    Dim mi_Origem As Integer = 3
    ''' <summary>
    ''' Stays 0 until a waiter is clicked; relocking the account list does not reset it.
    ''' </summary>
    Dim m_IdGarcom As Integer = 0

    Dim m_NomeGarcom As String = String.Empty
    ''' <summary>
    ''' True orders the accounts by Nome, false by Id_Conta.
    ''' </summary>
    Dim mbApresQuadroContasOA As Boolean = False
    Dim mb_ShowMultiplasComandas As Boolean = False

    ''' <summary>
    ''' Zero turns off the idle-account alert in Timer1_Tick.
    ''' </summary>
    Dim mi_TempoAlertaCtaSemMov As Integer = 0
    ''' <summary>
    ''' -1 means no rename is in progress. The rename click sets it to the row index and the menu
    ''' Closed handler sets it back to -1.
    ''' </summary>
    Dim IndexLstView As Integer = -1
    ''' <summary>
    ''' Tag (account id) of the row being renamed, kept apart from the row index.
    ''' </summary>
    Dim IdContaRenomear As Object = Nothing

    ''' <summary>
    ''' Only system commands (&amp;H112) whose WParam is &amp;HF120 are intercepted. All messages
    ''' then still reach the default procedure.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)

        ' Posição da mensagem do windows para ação de maximização do formulário
        If m.Msg = &H112 Then
            ' &HF030 Maximização por Duplo click na barra de título 
            ' &HF032 Maximização por click no botao de maximização
            ' &HF120 Maximização por restauração do formulario da bandeja do sistema
            If m.WParam = New IntPtr(&HF120) Then


                ' Index 1 is X and index 0 is Y; index 3 is width and index 2 is height. With the
                ' defaults the form goes to (50, 20) at 1013 x 540.
                Me.Location = New Point(maDimensaoForm(1), maDimensaoForm(0))
                Me.Size = New System.Drawing.Size(maDimensaoForm(3), maDimensaoForm(2))


            End If
        End If
        ' Do default window procedure in all other cases
        MyBase.WndProc(m)
    End Sub

    Private Sub Formulario_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim lsColorTag As String

        Me.Icon = My.Resources.Resources.GarconConta_ico

        ' Fills maDimensaoForm from stored form settings, which WndProc and FormClosed use later.
        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

        miSplitterDistance = CInt(AppConfigTrab.LerAppConfig("Formularios", Me.Name & kSplitterDistance, _
                                                             miSplitterDistance.ToString, True, ""))

        Try
            ' If the connection cannot be opened, the lists stay empty and no timer settings are
            ' read.
            If Not Conexao.AbreConexaoBancoDados(m_cn, True, Nothing) Then
                Exit Sub
            End If

            ' Default "R;G;B" colour, handed to the settings reader along with the timers and
            ' option flags.
            lsColorTag = "192;255;255"

            ' Buscar o color para ser usado para mostrar o Nome da conta para Abertura do Pedido
            ConfigFrmCtas.DadosConfiguracao(m_cn, Timer1, Timer2, Timer3, mi_Origem,
                                            mi_TempoAlertaCtaSemMov, mb_ShowMultiplasComandas,
                                            mbApresQuadroContasOA, lsColorTag)

            ' A colour text that cannot be converted is ignored, and the list keeps its current
            ' background.
            Try
                ListView2.BackColor = Oper_Color.ConverteRGBColor(lsColorTag)
            Catch ex As Exception
            End Try

            ' Permissions are applied only for a positive user level; otherwise the menu items
            ' keep their designer state.
            If m_Inicial.gidNivel > 0 Then
                ConfigPermissoes(m_cn)
            End If

            ' Both loaders find m_cn already open, so neither closes it; the single Close below
            ' does.
            LerDadosGarcons()
            CarregaContas()

            m_cn.Close()

        Catch ex As Exception
            If m_cn IsNot Nothing Then m_cn.Close()
            MessageBox.Show(ex.Message, "frmQuadroGarcomContas.Load")
        End Try
    End Sub

    ''' <summary>
    ''' The splitter is set here, after layout, and the account list starts locked with the
    ''' select-waiter prompt.
    ''' </summary>
    Private Sub Formulario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        SplitContainer1.SplitterDistance = miSplitterDistance
        TravaListView2(True)
    End Sub
    ''' <summary>
    ''' Resizing can move the splitter, so the stored distance is put back; this is skipped while
    ''' minimized.
    ''' </summary>
    Private Sub Formulario_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
            SplitContainer1.SplitterDistance = miSplitterDistance
            m_Inicial.MensStatusBar(String.Empty)
        End If
    End Sub


    ''' <summary>
    ''' Saves bounds and splitter position for the next Load, then disposes the connection.
    ''' </summary>
    Private Sub Formulario_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)

        AppConfigTrab.SalvaAppConfig("Formularios", Me.Name & kSplitterDistance, miSplitterDistance.ToString, True, "")

        m_Inicial.MensStatusBar(String.Empty)

        m_cn.Dispose()
        Me.Dispose()

    End Sub

    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex,
                      My.Resources.HLP_Quadro_de_Garcons_e_Contas)
    End Sub

    ''' <summary>
    ''' These keys reach the form from its children only while KeyPreview is on; printing turns it
    ''' off for the duration.
    ''' </summary>
    Private Sub Formulario_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case True
            Case e.KeyCode.Equals(Keys.Escape), e.KeyCode.Equals(Keys.Delete)
                TravaListView2(True)
            Case e.KeyCode.Equals(Keys.F10)
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' A timer starts only if its Tag is positive. Deactivate stops all three, so refresh and
    ''' relock run only while this form is active.
    ''' </summary>
    Private Sub Formulario_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If CInt(Timer1.Tag) > 0 Then Timer1.Start()
        If CInt(Timer2.Tag) > 0 Then Timer2.Start()
        If CInt(Timer3.Tag) > 0 Then Timer3.Start()

    End Sub

    Private Sub Formulario_Deactivate(sender As Object, e As System.EventArgs) Handles Me.Deactivate
        Timer1.Stop()
        Timer2.Stop()
        Timer3.Stop()
    End Sub

    Private Sub SplitContainer1_SplitterMoving(sender As System.Object, e As System.Windows.Forms.SplitterCancelEventArgs) _
        Handles SplitContainer1.SplitterMoving

        ' SplitX is used for a vertical splitter and SplitY otherwise; the value is kept for
        ' Resize, Shown and saving.
        miSplitterDistance = If(SplitContainer1.Orientation = Orientation.Vertical, e.SplitX, e.SplitY)
        m_Inicial.MensStatusBar("width: panel1 = " & _
                                SplitContainer1.Panel1.Width.ToString & _
                                ";  panel2 = " & _
                                SplitContainer1.Panel2.Width.ToString)
    End Sub

#Region "Carrga Listview Garcons"
    ''' <summary>
    ''' Opens m_cn only if it is closed and closes only what it opened, so it works both inside Load
    ''' and on its own.
    ''' </summary>
    Private Sub LerDadosGarcons()
        Dim lb_FechaCnn As Boolean = False
        Dim ssql As String
        Dim dt As DataTable
        Dim ex As Exception

        Try
            If m_cn.State <> ConnectionState.Open Then
                m_cn.Open()
                lb_FechaCnn = True
            End If

            ' Ids of zero or below are left out.
            ssql = "SELECT Id_Garcom, Nome, Foto, Sexo FROM Garcons WHERE Id_Garcom > 0 ORDER BY Nome"

            dt = Oper_Dados.GetDataTable(m_cn, ssql)

            CarregaListView1(dt)

            dt.Dispose()

        Catch ex
            MessageBox.Show(ex.Message)

        Finally
            If lb_FechaCnn Then
                m_cn.Close()
            End If
        End Try

    End Sub
    Private Sub CarregaListView1(ByRef dt As DataTable)
        ' Any failing statement is skipped, so a bad row or image list leaves a partly filled list
        ' without an error.
        On Error Resume Next
        Dim lw As ListView = ListView1

        With lw
            .Clear()
            .LargeImageList = MDIParent1.ImageList_FotoGarcons
            .View = View.LargeIcon

            IncluiItemsListView1(dt)
        End With
        lw = Nothing
    End Sub
    Private Sub IncluiItemsListView1(ByVal dt As DataTable)
        On Error Resume Next
        Dim dr As DataRow
        Dim lsFoto As String
        Dim lstItem As ListViewItem
        Dim lw As ListView = ListView1

        With lw
            For Each dr In dt.Rows
                lstItem = New ListViewItem(dr.Item("Nome").ToString)
                lsFoto = dr.Item("Foto").ToString

                lsFoto = lsFoto.Trim

                ' With no photo, "M" (any case) gets image 0 and anything else, including blank,
                ' gets image 1. Otherwise the trimmed photo text is used as the image key.
                If lsFoto.Length = 0 Then
                    If dr.Item("Sexo").ToString.ToUpper = "M" Then
                        lstItem.ImageIndex = 0
                    Else
                        lstItem.ImageIndex = 1
                    End If
                Else
                    lstItem.ImageKey = lsFoto
                End If

                ' ListView1_Click reads the waiter id back from here.
                lstItem.Tag = dr.Item("Id_Garcom")

                .Items.Add(lstItem)
            Next

        End With
        lw = Nothing
    End Sub

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        ' Any click counts as activity and restarts the refresh and lock timers, even one that
        ' selects nothing.
        ZeraTimer()

        ' Without a selection the previous waiter and the lock state stay as they are.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        m_IdGarcom = CInt(ListView1.SelectedItems(0).Tag)
        m_NomeGarcom = ListView1.SelectedItems(0).Text

        ' Unlocks the accounts for this waiter until Timer3, Esc or Delete locks them again.
        ListView2.Enabled = True

        Me.Text = My.Resources.F37_TIT_FORM_TEXT_2.Trim & Space(6) & "***" & Space(6) _
                   & My.Resources.R01_TIT_GARCOM.Trim & Space(3) & m_NomeGarcom
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        ' Enter acts like a click on the focused waiter.
        If e.KeyValue = Keys.Enter Then
            ListView1_Click(sender, New System.EventArgs())
        End If

    End Sub
#End Region

#Region "Carrga Listview Contas"

    ''' <summary>
    ''' Expects m_cn already open. Any error is swallowed, and the list keeps its previous contents.
    ''' </summary>
    Private Sub CarregaContas(Optional ByVal origem As Integer = 0)
        Dim ssql As String
        Dim dt As DataTable

        Try
            Try
                If mbApresQuadroContasOA Then
                    ssql = "ORDER BY Nome"
                Else
                    ssql = "ORDER BY Id_Conta"
                End If

                ' The {0} slot takes the ORDER BY clause. Deactivated and hidden accounts and ids
                ' of 100000 or more are left out.
                ssql = String.Format("SELECT Id_Conta, Nome, TaxaServico, " &
                                      "Aberta, Impressa, FecharConta, Status " &
                                      "FROM Contas " &
                                      " WHERE (Desativada = 0 AND Ocultar = 0 AND Id_Conta < @MaiorIdConta) {0}",
                                    ssql)

                Using cm As New OleDb.OleDbCommand With {.Connection = m_cn}
                    ' Only one parameter is used, so the name-versus-position rule of OleDb does
                    ' not matter here.
                    cm.Parameters.AddWithValue("@MaiorIdConta", 100000)
                    dt = Oper_Dados.GetDataTable(cm, ssql)
                End Using

                ListViewContas.CarregaListViewContas(ListView2, dt, MDIParent1.ImageList_Contas, origem)

                dt.Dispose()

            Catch ex As Exception
            End Try

        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Opens m_cn without checking its state. If it is already open, Open throws, the catch skips
    ''' the reload and the connection stays open.
    ''' </summary>
    Public Sub RefrescaContas(Optional ByVal origem As Integer = 0)
        Try
            m_cn.Open()
            CarregaContas(origem)
            m_cn.Close()
        Catch ex As Exception
        Finally
        End Try
    End Sub
#End Region

#Region "Carregar Itens em ListView2"
    ''' <summary>
    ''' The title is reset, and with bAviso the select-waiter prompt is added. The account list is
    ''' disabled so a waiter must be chosen again.
    ''' </summary>
    Private Sub TravaListView2(Optional ByVal bAviso As Boolean = False)
        Dim ls As String

        ls = My.Resources.F38_TIT_FORM_TEXT
        If bAviso Then ls = ls & Space(10) & My.Resources.F37_MSG_SELEC_GARCOM_LIBERAR_CONTAS

        Me.Text = ls

        ListView2.Enabled = False

    End Sub
#End Region

    Private Sub Timer1_Tick(sender As System.Object, e As EventArgs) Handles Timer1.Tick
        ' REFRESCA TODAS AS CONTAS

        Dim li_Interval As Integer = CInt(Timer1.Tag)
        ' A Tag of zero or less means this timer neither reloads the accounts nor raises alerts.
        If li_Interval > 0 Then
            RefrescaContas()
        End If
        ' ALERTA PARA CONTAS QUE ESTEJAM SEM MOVIMENTAÇÃO PELO TEMPO PARAMETRIZADO
        If li_Interval > 0 AndAlso mi_TempoAlertaCtaSemMov > 0 Then ListViewContas.AlertaContaSemMovimento(m_cn, ListView2, mi_TempoAlertaCtaSemMov)
    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As EventArgs) Handles Timer2.Tick
        ' REFRESCA APENAS AS CONTAS ABERTAS E NÃO IMPRESSAS (OPERAÇÃO) OU QUE ESTEJAM COM ERRO DE PAGAMENTO DO GARÇOM
        Dim li_Interval As Integer = CInt(Timer2.Tag)
        If li_Interval > 0 Then
            ' Timer2 passes its own Tag value as the alert threshold instead of
            ' mi_TempoAlertaCtaSemMov.
            ListViewContas.AlertaContaSemMovimento(m_cn, ListView2, li_Interval)
        End If
    End Sub

    Private Sub Timer3_Tick(sender As System.Object, e As EventArgs) Handles Timer3.Tick
        ' TRAVA LISTA DE CONTAS PARA EXIGIR PASSAR PELA TELA DE SELEÇÃO DE GARÇOM
        TravaListView2(True)
    End Sub

    ''' <summary>
    ''' Restarting a running timer makes its interval count from this action. Timer3 therefore locks
    ''' the list only after a full idle interval, and Timer1 does not reload while the user is busy.
    ''' Timer2 is not touched.
    ''' </summary>
    Private Sub ZeraTimer()
        With Timer1
            If .Enabled Then
                .Stop()
                .Start()
            End If
        End With

        With Timer3
            If .Enabled Then
                .Stop()
                .Start()
            End If
        End With

    End Sub

    ' Mono activates a list item (OneClick) with the right button too, before the context menu opens;
    ' Windows only with the left one. The right button held on the list is noted from down to up.
    Private mbBotaoDireito As Boolean

    Private Sub ListView2_MouseDownUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDown, ListView2.MouseUp
        ' Read on both down and up, so the flag is true while the right button is held and false
        ' after it is released.
        mbBotaoDireito = (Control.MouseButtons And MouseButtons.Right) = MouseButtons.Right
    End Sub

    Private Sub ListView2_ItemActivate(sender As Object, e As System.EventArgs) Handles ListView2.ItemActivate
        ' An activation caused by a right click only opens the context menu.
        If mbBotaoDireito Then Exit Sub
        ZeraTimer()

        ' Selecao a PARTIR DO GARÇOM
        SelecFormComanda.SelecionaViaListView(m_cn, ListView2, mi_Origem, m_IdGarcom, m_NomeGarcom,
                                              mb_ShowMultiplasComandas, Me.WindowState)

    End Sub

    Private Sub ListView2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        ZeraTimer()
    End Sub

    Private Sub ListView2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseMove
        ' Mono also sends MouseMove to the list under a resting pointer each time the list is rebuilt
        ' (the refresh timer): only a move to another point counts as use.
        Static ultimo As Point
        ' The pointer position is compared with the last one seen; an unchanged position does not
        ' restart the timers.
        If e.Location = ultimo Then Exit Sub
        ultimo = e.Location
        ZeraTimer()
    End Sub

    Private Sub ConfigPermissoes(ByRef cn As OleDb.OleDbConnection)
        ' Nine slots for permission group 3. Slot 6 controls printing and slot 4 controls
        ' transfer.
        Dim VetPermissoes() As Boolean = New Boolean(0 To 8) {}

        ReservaPermissao.GetPermissao(VetPermissoes, 3)

        Imprimir_ToolStripMenuItem.Enabled = VetPermissoes(6)
        TransfereConta_ToolStripMenuItem.Enabled = VetPermissoes(4)     ' transferir

        Dim VetCadastro(0 To 3) As Boolean

        ' Slot 1 of the four-slot record permission for 1110 controls renaming.
        Permissao.LerPermissaoCadastro(cn, m_Inicial.gidNivel, m_Inicial.gidPapel, 1110, VetCadastro)
        NomeConta_ToolStripMenuItem.Enabled = VetCadastro(1)
    End Sub


#Region "Menu Contexto ListViw2"
    Private Enum eSubItem
        xNome
        xTxServ
        xImpressa
        xAberta
        xStatus
        xTotal
    End Enum

    Private Sub Resumo_ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Resumo_ToolStripMenuItem.Click

        Dim Id_Conta As Integer = -1
        Dim lsNomeConta As String = String.Empty

        ' ItemSelectIdContaNome gives -1 when nothing is selected and 0 for excluded states, so
        ' only a positive id opens the summary.
        ItemSelectIdContaNome(Id_Conta, CType(sender, ToolStripMenuItem).Text, lsNomeConta)
        If Id_Conta > 0 Then Oper_Conta.ResumoConta(Id_Conta, lsNomeConta)

    End Sub

    Private Sub Imprimir_ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Imprimir_ToolStripMenuItem.Click
        Dim Id_Conta As Integer = -1
        Dim lsNomeConta As String = String.Empty

        ItemSelectIdContaNome(Id_Conta, CType(sender, ToolStripMenuItem).Text)

        If Id_Conta > 0 Then
            ' Keys typed while the receipt is handled must not reach Formulario_KeyUp.
            Me.KeyPreview = False

            ' The account list is reloaded only when the receipt returns OK.
            If Oper_Conta.CupomContaNormal(Id_Conta) = DialogResult.OK Then
                RefrescaContas()
            End If

            ' Pending messages are processed before key preview is turned back on, so keys left
            ' over from the receipt are not handled here.
            My.Application.DoEvents()
            My.Application.DoEvents()

            Me.KeyPreview = True
        End If
    End Sub

    Private Sub TransfereConta_ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TransfereConta_ToolStripMenuItem.Click
        Dim Id_Conta As Integer = -1
        Dim lsNomeConta As String = String.Empty

        ItemSelectIdContaNome(Id_Conta, CType(sender, ToolStripMenuItem).Text, lsNomeConta)

        ' Passes 0 as the third argument.
        If Id_Conta > 0 Then Oper_Conta.TransfereConta(Id_Conta, lsNomeConta, 0)
    End Sub

    ''' <summary>
    ''' Keeps the menu open with the text box focused. IdContaRenomear remembers the account being
    ''' renamed, as a refresh may reorder the list.
    ''' </summary>
    Private Sub NomeConta_ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NomeConta_ToolStripMenuItem.Click
        If ListView2.SelectedItems.Count > 0 Then
            ' Setting Text here fires TextChanged while IndexLstView is still -1, so Tag stays
            ' empty. Leaving without typing therefore saves nothing.
            NomeConta_ToolStripTextBox.Text = ListView2.SelectedItems(0).SubItems(0).Text

            NomeConta_ToolStripTextBox.Visible = True

            ' The id and index are set only after the text, so only later typing marks the name
            ' for saving.
            IdContaRenomear = ListView2.SelectedItems(0).Tag
            IndexLstView = ListView2.SelectedItems(0).Index
            ' The menu, closed by the click, is shown again once the click is over, with the focus in
            ' the text box.
            BeginInvoke(New MethodInvoker(Sub()
                                              ContextMenuStrip1.Visible = True
                                              NomeConta_ToolStripTextBox.Focus()
                                              NomeConta_ToolStripTextBox.SelectAll()
                                          End Sub))
        End If
    End Sub

    Private Sub NomeConta_ToolStripTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles NomeConta_ToolStripTextBox.TextChanged
        ' Tag becomes non-empty only once an edit has started, and SalvaNomeContaMenuContexto
        ' saves only in that case.
        If IndexLstView > -1 Then
            NomeConta_ToolStripTextBox.Tag = IdContaRenomear
        End If
    End Sub

    Private Sub NomeConta_ToolStripTextBox_LostFocus(sender As Object, e As System.EventArgs) Handles NomeConta_ToolStripTextBox.LostFocus
        ' por troca de control save conta apoS mudar o nome
        SalvaNomeContaMenuContexto()
    End Sub

    Private Sub NomeConta_ToolStripTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NomeConta_ToolStripTextBox.KeyDown
        ' Enter ends the name as leaving the box does, and Esc drops it (under Mono the box keeps the
        ' focus on both keys).
        If e.KeyCode = Keys.Escape Then NomeConta_ToolStripTextBox.Tag = Nothing
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then SalvaNomeContaMenuContexto()
    End Sub

    ''' <summary>
    ''' Only the list row text is updated, with no reload from the database. The menu is closed
    ''' with or without a new name, which fires the Closed handler that clears the rename state.
    ''' </summary>
    Private Sub SalvaNomeContaMenuContexto()
        If Not IsNothing(NomeConta_ToolStripTextBox.Tag) Then
            Try
                m_cn.Open()

                Dim lsSQL As String

                lsSQL = "UPDATE Contas SET Nome = @Nome WHERE Id_Conta = @Id_Conta"

                Oper_Dados.ExecutaSQL(m_cn, lsSQL, "@Nome", NomeConta_ToolStripTextBox.Text, "@Id_Conta", NomeConta_ToolStripTextBox.Tag)

                ' Every row with the same Tag gets the new text, matched by value with
                ' Object.Equals on the boxed ids.
                If IndexLstView > -1 Then
                    For Each item As ListViewItem In ListView2.Items
                        If Object.Equals(item.Tag, NomeConta_ToolStripTextBox.Tag) Then item.Text = NomeConta_ToolStripTextBox.Text
                    Next
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmQuadroGarcomContas.SalvaNomeContaMenuContexto")
            Finally
                ' The connection and the menu are closed even when the update fails; closing the
                ' menu triggers ContextMenuStrip1_Closed.
                m_cn.Close()
                ContextMenuStrip1.Close()
            End Try
        Else
            ContextMenuStrip1.Close()
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' The menu does not open without a selected account, so its handlers always have a row to
        ' read.
        If Me.ListView2.SelectedItems.Count = 0 Then e.Cancel = True
    End Sub

    Private Sub ContextMenuStrip1_Closed(sender As Object, e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles ContextMenuStrip1.Closed
        ' Only an active rename is cleared. This hides the text box and drops the pending id and
        ' text, so the next opening starts fresh.
        If IndexLstView > -1 Then
            IndexLstView = -1

            NomeConta_ToolStripTextBox.Visible = False
            NomeConta_ToolStripTextBox.Tag = Nothing
            NomeConta_ToolStripTextBox.Text = String.Empty
        End If
    End Sub
#End Region

    Private Sub ItemSelectIdContaNome(ByRef id_conta As Integer, titulo As String, Optional ByRef nomeconta As String = "")
        On Error Resume Next

        ' Results: -1 when nothing is selected. 0 when the row image key is "fechada", "operacao"
        ' or "impressa2". Otherwise the Tag as an id, plus the first column text.
        id_conta = -1

        With ListView2
            If .SelectedItems.Count > 0 Then
                Dim lvi As ListViewItem = .SelectedItems(0)

                If lvi.ImageKey <> "fechada" AndAlso lvi.ImageKey <> "operacao" AndAlso lvi.ImageKey <> "impressa2" Then
                    ' If Tag cannot be converted, On Error Resume Next leaves id_conta at -1 and
                    ' moves on.
                    id_conta = CInt(lvi.Tag)
                    nomeconta = lvi.SubItems(0).Text
                Else
                    id_conta = 0
                End If
            End If
        End With

    End Sub

End Class
