' Runs a window that pairs waiters (ListView1) with open customer accounts (ListView2). Load
' restores the stored window geometry and splitter position. It then reads the Parametros row and
' the waiter list over m_Cn, and loads the accounts. The accounts list stays locked until a waiter
' is clicked; TravaListView2 then unlocks it and starts Timer3, whose tick locks it again. Timer1
' reloads the accounts on its own interval, and ZeraTimer restarts both countdowns whenever the
' lists are used. A customer code typed or searched for is checked through LerCliente; a found
' customer gets an account opened, the list reloaded and that account selected.
Imports System.Data.OleDb

Public Class frmQuadroGarcomClientes

    ''' <summary>
    ''' Appended to Me.Name to form the config key, in section "Formularios", under which the
    ''' splitter distance is read on Load and saved on close.
    ''' </summary>
    Const kSplitterDistance As String = ".SplitContainer1.SplitterDistance"
    '---------------------------------------------------------------------------------------------------------

    Private maDimensaoForm() As Int32 = {20, 50, 510, 800}
    ''' <summary>
    ''' Default 250, replaced by the stored value on Load and by e.SplitX while the splitter is
    ''' dragged. Resize never writes it, so narrowing the form back to 870 or less restores the
    ''' user's position.
    ''' </summary>
    Private miSplitterDistance As Integer = 250
    ''' <summary>
    ''' Passed to SelecionaViaListView and CarregaListViewClientes, and must be above zero for
    ''' LerConfiguracoes to configure Timer3.
    ''' </summary>
    Private mi_Origem As Integer = 7
    '
    Private m_Cn As OleDbConnection = Nothing
    '
    Private m_IdGarcom As Integer = 0
    ''' <summary>
    ''' Set together with m_IdGarcom by a click on ListView1; an id of 0 means no waiter is chosen,
    ''' and ApresentaDadosGarcom then shows the logged-in operator instead.
    ''' </summary>
    Private m_NomeGarcom As String = ""
    '
    Private mb_ShowMultiplasComandas As Boolean = False

    '=========================================                     ===================================================
    Private Enum eSubItem As Integer
        ''' <summary>
        ''' Column indexes of ListView2; ResizeListView2 sizes the first two and the name column
        ''' takes what the code column leaves.
        ''' </summary>
        xCodigo = 0
        xNome = 1
        xTxServ = 2
        xImpressa = 3
    End Enum
    '---------------------------------------------------------------------------------------------------------
    Private Sub Formulario_Load(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '-  Icone da janela
        Me.Icon = My.Resources.Clientes_ico

        Call LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)
        '
        If Me.WindowState = FormWindowState.Maximized Then
            ' Whatever state the stored configuration gave, the form never opens maximized.
            Me.WindowState = FormWindowState.Normal
        End If
        '
        miSplitterDistance = CInt(AppConfigTrab.LerAppConfig("Formularios", Me.Name & kSplitterDistance, miSplitterDistance.ToString, True, ""))
        '
        Try
            ' Settings and waiters are read on this open connection, which is closed again before
            ' CarregaContasClientes. That method calls Open itself, and an OleDbConnection that is
            ' already open throws on Open.
            If AbreConexaoBancoDados(m_Cn, True, Nothing) Then
                '
                Call LerConfiguracoes()
                Call LerDadosGarcons()
                '
                m_Cn.Close()
            End If

            ' Runs even when the connection could not be opened here; its own Open then fails
            ' inside its own Try, and the list is left unloaded with no message.
            Call CarregaContasClientes()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmQuadroGarcomClientes.Load")
        End Try

    End Sub
    Private Sub Formulario_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The grip margin's right side follows the splitter distance; Shown, Resize and
        ' SplitterMoving all set it the same way so the toolbar layout keeps pace with the panels.
        BindingNavigator1.AllowItemReorder = True
        '
        SplitContainer1.SplitterDistance = miSplitterDistance
        BindingNavigator1.GripMargin = New Padding(6, 6, SplitContainer1.SplitterDistance, 6)
        '
        ListView2.Enabled = (ListView1.Items.Count = 0)
        '
        Call ApresentaDadosGarcom()
        Call ResizeListView2()
        ' Caps the customer code typed into the toolbar box at 13 characters.
        CodigoCliente_ToolStripTextBox.MaxLength = 13
        ' Mono gives a ToolStripTextBox the width of its text (none while empty) whatever its Size;
        ' a minimum keeps the code box as wide as laid out, as on Windows.
        CodigoCliente_ToolStripTextBox.TextBox.MinimumSize = New Size(110, 0)
        '
        Call TravaListView2(False, True)
    End Sub
    ''' <summary>
    ''' Enforces a minimum of 800 x 340. Above 870 wide, the splitter moves so the right panel keeps
    ''' about 620 pixels: at width 1000 it goes to 380. At 870 or less it goes back to the saved
    ''' distance.
    ''' </summary>
    Private Sub Formulario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
            If Me.Width < 800 Then
                Me.Width = 800
            End If
            If Me.Height < 340 Then
                Me.Height = 340
            End If
            If Me.Width > 870 Then
                SplitContainer1.SplitterDistance = Me.Width - 620
            Else
                SplitContainer1.SplitterDistance = miSplitterDistance
            End If
            MensStatusBar(String.Empty)
            BindingNavigator1.GripMargin = New Padding(6, 6, SplitContainer1.SplitterDistance, 6)
            Call ResizeListView2()
        End If
    End Sub
    ''' <summary>
    ''' Geometry and splitter distance are saved before the connection is disposed.
    ''' </summary>
    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Call SalvaConfigForm(Me, maDimensaoForm, Nothing)
        AppConfigTrab.SalvaAppConfig("Formularios", Me.Name & kSplitterDistance, miSplitterDistance.ToString, True, "")
        Call MensStatusBar(String.Empty)
        m_Cn.Dispose()
        Me.Dispose()
    End Sub
    Private Sub Formulario_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        ' Delete or Escape relocks the accounts list and shows the select-waiter prompt, as if the
        ' idle timer had fired.
        If e.KeyCode.Equals(Keys.Delete) OrElse e.KeyCode.Equals(Keys.Escape) Then
            ListView2.Enabled = (ListView1.Items.Count = 0)
            TravaListView2(False, True)
            Exit Sub
        End If
        If e.KeyCode.Equals(Keys.F10) Then
            Me.Close()
        End If
    End Sub
    Private Sub Formulario_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Tag holds the interval in seconds set by LerConfiguracoes; an unset Tag converts to 0,
        ' so timers that were never configured are not started.
        If CInt(Timer1.Tag) > 0 Then
            Timer1.Start()
        End If
        If CInt(Timer3.Tag) > 0 Then
            Timer3.Start()
        End If
    End Sub
    ''' <summary>
    ''' Both timers pause while another window is active, so no reload or relock happens in the
    ''' background.
    ''' </summary>
    Private Sub Formulario_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Timer1.Stop()
        Timer3.Stop()
    End Sub
    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        HelpToolStripButton.PerformClick()
        '
    End Sub
    Private Sub SplitContainer1_SplitterMoving(sender As Object, e As SplitterCancelEventArgs) Handles SplitContainer1.SplitterMoving
        miSplitterDistance = e.SplitX
        '
        BindingNavigator1.GripMargin = New Padding(6, 6, miSplitterDistance, 6)
        MensStatusBar("width: panel1 = " & SplitContainer1.Panel1.Width.ToString & ";  panel2 = " & SplitContainer1.Panel2.Width.ToString)
        '
        Call ResizeListView2()
    End Sub
    ''' <summary>
    ''' The code column gets 28.4% of the list width, clamped to 140–160. At width 400, 113.6 rounds
    ''' to 114 and is raised to 140, leaving 400-24-140 = 236 for the name. At width 600, 170 is cut
    ''' to 160 and the name gets 416.
    ''' </summary>
    Private Sub ResizeListView2()
        With ListView2
            .Columns(eSubItem.xCodigo).Width = CInt(.Width * 0.284)
            If .Columns(eSubItem.xCodigo).Width < 140 Then
                .Columns(eSubItem.xCodigo).Width = 140
            ElseIf .Columns(eSubItem.xCodigo).Width > 160 Then
                .Columns(eSubItem.xCodigo).Width = 160
            End If
            .Columns(eSubItem.xNome).Width = .Width - 24 - .Columns(eSubItem.xCodigo).Width
        End With
    End Sub
    '
    Private Sub ApresentaDadosGarcom()
        ' With a waiter chosen, the title names the waiter; otherwise it names the operator and
        ' adds the no-waiter note.
        Dim sTit As String = My.Resources.F37_TIT_FORM_TEXT_1.Trim & "   -  "
        Dim msg As String
        If m_IdGarcom > 0 Then
            msg = m_NomeGarcom
            sTit &= FirstCharToLower(My.Resources.R01_TIT_GARCOM) & Space(2) & msg
        Else
            msg = gsNomeUsuario
            sTit &= My.Resources.F35_TIT_OPERADOR & Space(2) & msg & "  *  (" & My.Resources.F35_TIT_SEM_GARCOM.Trim & ")"
        End If
        Me.Text = sTit
        Me.BringToFront()
    End Sub
    Private Sub LerConfiguracoes()
        '
        Dim rsPar As OleDb.OleDbDataReader
        Dim sSQL As String

        Try

            sSQL = "SELECT TempoRefrescarContas, TempoQuadroMesasAberto, TempoAlertaContaSemMov, ShowMultiplasComandas, CorQuadroCta" &
                   " FROM Parametros WHERE Id = 1"
            ' Uses m_Cn as the caller left it; Load calls this only after the connection has been
            ' opened.
            rsPar = Oper_Dados.GetDataReader(m_Cn, sSQL)

            If rsPar.Read() Then
                '
                Dim iTempoSeg As Integer
                '
                iTempoSeg = 15
                ' If the column is null or cannot convert, the default of 15 seconds stays.
                Try
                    iTempoSeg = CType(rsPar("TempoRefrescarContas"), Integer)
                Catch ex As Exception
                End Try
                ' A value of zero or less leaves Timer1 off and its Tag unset, so neither
                ' Activated nor Tick refreshes the list.
                If iTempoSeg > 0 Then
                    Timer1.Interval = iTempoSeg * 1000
                    Timer1.Enabled = True
                    Timer1.Tag = iTempoSeg
                    Timer1.Start()
                End If
                '
                iTempoSeg = 30
                ' Default 30 seconds when the column cannot be read.
                Try
                    iTempoSeg = CType(rsPar("TempoQuadroMesasAberto"), Integer)
                Catch ex As Exception
                End Try
                ' Timer3 is only configured here, not started; TravaListView2(True) or Activated
                ' starts it.
                If mi_Origem > 0 AndAlso iTempoSeg > 0 Then
                    Timer3.Enabled = True
                    Timer3.Interval = iTempoSeg * 1000
                    Timer3.Tag = iTempoSeg
                End If
                '
                mb_ShowMultiplasComandas = CType(rsPar("ShowMultiplasComandas"), Boolean)
                '
                Try
                    ' An unreadable colour leaves the list's current background.
                    ListView2.BackColor = ConverteRGBColor(rsPar("CorQuadroCta").ToString)
                Catch ex As Exception
                End Try
                '
            End If
            '
            rsPar.Close()
            '
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmQuadroGarcomCliente.cargainicial")
        Finally
        End Try
    End Sub
    Private Sub LerDadosGarcons()
        '
        Dim bMsgAnt As Boolean = False

        Try

            ' The connection is opened only if closed, and bMsgAnt makes the Finally close only a
            ' connection this method opened.
            If m_Cn.State <> ConnectionState.Open Then
                m_Cn.Open()
                bMsgAnt = True
            End If

            Dim sSQL As String = "SELECT Id_Garcom, Nome, Foto, Sexo FROM Garcons WHERE Id_Garcom > 0 ORDER BY Nome"
            Dim dt As DataTable = Oper_Dados.GetDataTable(m_Cn, sSQL)

            Call CarregaListView1(dt)

            dt.Dispose()
            '
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If bMsgAnt Then
                m_Cn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' On Error Resume Next lets any failing statement be skipped, so the list may end up partly
    ''' built.
    ''' </summary>
    Private Sub CarregaListView1(ByRef dt As DataTable)
        '
        On Error Resume Next
        '
        With ListView1
            '
            .Clear()
            ' The images come from the parent form's shared list; ImageIndex and ImageKey below
            ' refer to it.
            .LargeImageList = MDIParent1.ImageList_FotoGarcons
            .View = View.LargeIcon
            Call IncluiItemsListView1(dt)
            '
        End With
    End Sub
    Private Sub IncluiItemsListView1(dt As DataTable)
        Dim sFoto As String
        Dim Item As ListViewItem
        On Error Resume Next
        With ListView1
            For Each dr As DataRow In dt.Rows
                Item = New ListViewItem(dr.Item("Nome").ToString)
                sFoto = dr.Item("Foto").ToString
                sFoto = sFoto.Trim
                ' With no photo, image 0 is used when Sexo is "M" in any case and image 1
                ' otherwise; with a photo, its trimmed name is the image key.
                If sFoto.Length = 0 Then
                    If dr.Item("Sexo").ToString.ToUpper = "M" Then
                        Item.ImageIndex = 0
                    Else
                        Item.ImageIndex = 1
                    End If
                Else
                    Item.ImageKey = sFoto
                End If
                ' Tag keeps Id_Garcom, which ListView1_Click converts back to an Integer.
                Item.Tag = dr.Item("Id_Garcom")
                .Items.Add(Item)
            Next
        End With
    End Sub
    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        ' click pelo "Enter" ou direto num determinado item do listview)
        Call ZeraTimer()
        '
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        ' The waiter chosen here is passed to SelecionaViaListView on every click in ListView2.
        m_IdGarcom = CType(ListView1.SelectedItems(0).Tag, Integer)
        m_NomeGarcom = ListView1.SelectedItems(0).Text
        '
        Call TravaListView2(True)
    End Sub
    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyValue = Keys.Enter Then
            ' Enter on the waiter list goes through the same path as a mouse click.
            ListView1_Click(sender, New System.EventArgs)
        End If
    End Sub
    Private Sub ListView2_Click(sender As Object, e As EventArgs) Handles ListView2.Click
        Call ZeraTimer()
        '
        Call SelecFormComanda.SelecionaViaListView(m_Cn, ListView2, mi_Origem, m_IdGarcom, m_NomeGarcom, mb_ShowMultiplasComandas, FormWindowState.Normal)
        '
        If ListView2.SelectedItems.Count > 0 Then
            ' After SelecionaViaListView returns, the selected account's item text is copied into
            ' the customer code box.
            CodigoCliente_ToolStripTextBox.Text = ListView2.SelectedItems(0).Text
        End If
        '
    End Sub
    Private Sub ListView2_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ListView2_Click(ListView2, New EventArgs)
        End If
    End Sub
    ''' <summary>
    ''' Any change of selection counts as use and restarts the countdowns.
    ''' </summary>
    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged
        Call ZeraTimer()
    End Sub
    Private Sub ListView2_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView2.MouseMove
        ' Mono also sends MouseMove to the list under a resting pointer each time the list is rebuilt
        ' (the refresh timer): only a move to another point counts as use.
        Static ultimo As Point
        ' The last pointer position persists between calls, so a repeat event at the same point is
        ' ignored.
        If e.Location = ultimo Then Exit Sub
        ultimo = e.Location
        Call ZeraTimer()
    End Sub
    ''' <summary>
    ''' With RenovarDados, OperQuadroCliente.RenovaDadosClientes runs on the open connection before
    ''' the query. Only accounts not deactivated and with Id_Conta above the limit are listed,
    ''' sorted by occupant.
    ''' </summary>
    Private Sub CarregaContasClientes(Optional ByVal RenovarDados As Boolean = False)
        Dim dt As DataTable = Nothing
        '
        Try
            Dim sSQL As String
            '
            m_Cn.Open()
            '
            If RenovarDados Then
                Call OperQuadroCliente.RenovaDadosClientes(m_Cn)
            End If
            '
            sSQL = "SELECT Id_Conta, CodigoCliente, Ocupante, TaxaServico, Aberta, Impressa, FecharConta, Status FROM Contas " &
                   " WHERE Desativada = 0 AND Id_Conta > @LimiteIdCliente" &
                   " ORDER BY Ocupante"
            '
            Using cmdSelect As New OleDbCommand()
                cmdSelect.Connection = m_Cn
                ' OleDb binds parameters by position; the single value fills the one placeholder.
                ' The same 200000 limit is used by RemoveClienteSemMov.
                cmdSelect.Parameters.AddWithValue("@LimiteIdCliente", 200000)
                dt = Oper_Dados.GetDataTable(cmdSelect, sSQL)
            End Using

            ' Any error from the query or this load is swallowed without a message.
            ListViewContas.CarregaListViewClientes(ListView2, dt, MDIParent1.ImageList_CtaClientes, mi_Origem)
            '
            dt.Dispose()
            '
        Catch ex As Exception
        Finally
            ' Close is wrapped in its own Try so a failure there cannot escape the Finally.
            Try
                m_Cn.Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' bval True unlocks ListView2 and puts the waiter in the title; False locks it and shows the
    ''' lock prompt, with the select-waiter notice added when bAviso is set. Timer3 runs only while
    ''' the list is unlocked and configured, and its tick calls this with False, giving an idle
    ''' relock.
    ''' </summary>
    Private Sub TravaListView2(ByVal bval As Boolean, Optional ByVal bAviso As Boolean = False)
        Dim sMsg As String = String.Empty
        If bval Then
            sMsg = My.Resources.F37_TIT_FORM_TEXT_1.Trim & Space(6) & "***" & Space(6) & My.Resources.R01_TIT_GARCOM.Trim & Space(6) & m_NomeGarcom
        Else
            sMsg = My.Resources.F37_TIT_FORM_TEXT_3
            If bAviso Then
                sMsg &= Space(10) & My.Resources.F37_MSG_SELEC_GARCOM_LIBERAR_CONTAS.Trim
            End If
        End If
        Me.Text = sMsg
        ListView2.Enabled = bval
        If bval AndAlso CInt(Timer3.Tag) > 0 Then
            Timer3.Start()
        Else
            Timer3.Stop()
        End If
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If CInt(Timer1.Tag) > 0 Then
            Call RefrescaContas()
        End If
    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Call TravaListView2(False, True)
    End Sub
    ''' <summary>
    ''' Stop then Start restarts a timer's full interval. Stop also clears Enabled, so a timer
    ''' stopped by TravaListView2 or Deactivate is left stopped here.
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
    '
    Private Sub Ok_ToolStripButton_Click(sender As Object, e As EventArgs) Handles Ok_ToolStripButton.Click
        ' The button acts only while the code box has focus, trimming the text before the lookup.
        If Me.CodigoCliente_ToolStripTextBox.Focused Then
            CodigoCliente_ToolStripTextBox.Text = CodigoCliente_ToolStripTextBox.Text.Trim
            ClienteExiste(CodigoCliente_ToolStripTextBox.Text)
        End If
    End Sub
    Private Sub CodigoCliente_ToolStripTextBox_Click(sender As Object, e As EventArgs) Handles CodigoCliente_ToolStripTextBox.Click
        ' Clicking into the box clears it for a fresh code.
        CodigoCliente_ToolStripTextBox.Text = String.Empty
    End Sub
    '
    Private Sub CodigoCliente_ToolStripTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CodigoCliente_ToolStripTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            CodigoCliente_ToolStripTextBox.Text = CodigoCliente_ToolStripTextBox.Text.Trim
            ClienteExiste(CodigoCliente_ToolStripTextBox.Text)
        End If
    End Sub
    Private Sub CadastroClientes_ToolStripButton_Click(sender As Object, e As EventArgs) Handles CadastroClientes_ToolStripButton.Click
        ' Passing 0 rather than the default -1 makes ClienteExiste skip its not-found warning. The
        ' id stays 0 for a blank code and becomes -1 for an unknown one. A found customer also
        ' gets an account opened before the customer form is shown.
        Dim Id_Cliente As Integer = 0
        Call ClienteExiste(CodigoCliente_ToolStripTextBox.Text, Id_Cliente)
        With My.Forms.frmCadastroClientes
            .MdiParent = My.Forms.MDIParent1
            .PosicionarCliente = Id_Cliente
            .Show()
            .BringToFront()
        End With

    End Sub
    Private Sub ContaCorrente_ToolStripButton_Click(sender As Object, e As EventArgs) Handles ContaCorrente_ToolStripButton.Click
        '
        With My.Forms.frmContaCorrente
            .MdiParent = My.Forms.MDIParent1
            ' The untrimmed code box text is handed over as is, even when blank.
            .PosicionarCliente = Me.CodigoCliente_ToolStripTextBox.Text
            .Show()
            .BringToFront()
        End With
        '

    End Sub
    Private Sub RemoveClienteSemMov_ToolStripButton_Click(sender As Object, e As EventArgs) Handles RemoveClienteSemMov_ToolStripButton.Click
        ' Deactivates every listed account that has no row in Comanda, then reloads the list.
        Const KpSQL As String = "UPDATE Contas SET Aberta = 0, Desativada = -1" &
                                " WHERE Desativada = 0 AND Id_Conta > @LimiteIdCliente AND (Id_Conta NOT IN (Select Distinct Id_Conta From Comanda))"
        '
        m_Cn.Open()
        Using cmdUpdate As New OleDbCommand()
            cmdUpdate.Connection = m_Cn
            cmdUpdate.Parameters.AddWithValue("@LimiteIdCliente", 200000)
            Oper_Dados.ExecutaSQL(cmdUpdate, KpSQL, True)
        End Using
        m_Cn.Close()
        '
        RefrescaContas()
    End Sub
    '
    Private Sub RefrescaToolStripButton_Click(sender As Object, e As EventArgs) Handles RefrescaToolStripButton.Click
        Call RefrescaContas(True)
    End Sub
    Private Sub SairToolStripButton_Click(sender As Object, e As EventArgs) Handles SairToolStripButton.Click
        Me.Close()
    End Sub
    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click
        ' Opens the help file at the keyword for this window; F1 on the form triggers this through
        ' HelpRequested.
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Quadro_de_Garcons_e_Clientes_C_Corrente)
    End Sub
    '
    Public Sub RefrescaContas(Optional ByVal RenovarDados As Boolean = False)
        ' Public entry for reloading the accounts; the toolbar refresh passes True so the data is
        ' renewed first.
        Call CarregaContasClientes(RenovarDados)
    End Sub
    Private Sub LerCliente_ToolStripButton_Click(sender As Object, e As EventArgs) Handles LerCliente_ToolStripButton.Click
        Dim frmPesquisaCliente As New PesquisaCliente
        '
        If frmPesquisaCliente.AbrePesquisa Then
            ' The code box is filled only after ClienteExiste has found the customer and opened
            ' the account.
            If ClienteExiste(frmPesquisaCliente.CodigoCliente) Then
                Me.CodigoCliente_ToolStripTextBox.Text = frmPesquisaCliente.CodigoCliente

            End If
        End If
        '
        frmPesquisaCliente = Nothing
    End Sub
    ''' <summary>
    ''' A blank code returns False with nothing changed. A found code sets Id_Cliente, opens the
    ''' account and returns True. For an unknown code, a caller that left Id_Cliente at -1 gets a
    ''' warning box. Any other caller gets no message and Id_Cliente reset to -1.
    ''' </summary>
    Private Function ClienteExiste(ByVal Codigo As String, Optional ByRef Id_Cliente As Integer = -1) As Boolean
        Dim bAchou As Boolean = False
        '
        Dim LerCliente As New LerCliente
        '
        If Codigo.Trim.Length > 0 Then
            '
            If LerCliente.ClienteExiste(Codigo) Then
                '
                Id_Cliente = LerCliente.Id_Cliente
                Call AbreContaCliente(LerCliente.Id_Cliente, LerCliente.CodigoCliente, LerCliente.NomeCliente, LerCliente.TaxaServico)
                bAchou = True
                '
            Else
                '
                If Id_Cliente = -1 Then
                    MessageBox.Show(My.Resources.ALL_MSG_CLIENTE_NAO_EXISTE, My.Resources.ALL_TIT_CLIENTE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    Id_Cliente = -1
                End If
                '
            End If
            LerCliente = Nothing
        End If
        Return bAchou
    End Function
    Private Sub AbreContaCliente(ByVal Id_Cliente As Integer, _
                                 ByVal CodigoCliente As String, _
                                 ByVal Cliente As String, _
                                 ByVal TaxaServico As Single)
        ' Opens the customer's account, reloads the list, then selects the row found for
        ' Id_Cliente.
        OperQuadroCliente.AbreContaCliente(m_Cn, Id_Cliente, CodigoCliente, Cliente, TaxaServico)
        Call RefrescaContas()
        Call LerContaNoListView(Id_Cliente)
    End Sub
    Private Function LerContaNoListView(Id_Conta As Integer) As Boolean
        Dim Index As Integer = BuscaIndexItem(ListView2, Id_Conta.ToString)
        ' An index of -1 means no row matched; nothing is selected and False is returned.
        If Index > -1 Then
            ListView2.Items(Index).EnsureVisible()
            ListView2.Items(Index).Selected = True
        End If
        Return (Index > -1)
    End Function

End Class
