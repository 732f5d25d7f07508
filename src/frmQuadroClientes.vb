' Lists the active client accounts (rows of Contas not deactivated and with Id_Conta above 200000,
' ordered by Ocupante) in ListView1 and lets the operator open or select a client's account. Load
' reads the saved form size, reads refresh and display settings from Parametros, then fills the
' list; Shown fills in the waiter and sets the title. Timer1 reloads the list at the configured
' interval while the form is active, Timer3 closes the form when it ticks, and any use of the list
' restarts both through ZeraTimer. The shared connection m_Cn is opened and closed around each
' database step and disposed when the form closes.
Imports System.Data.OleDb

Public Class frmQuadroClientes

    ''' <summary>
    ''' Column positions of an item's subitems: code, name, printed flag and service charge.
    ''' </summary>
    Private Enum eSubItem
        xCodigo = 0 'Index para lsv.Items(xx).SubItems(x)
        xNome = 1
        xImpressa = 2
        xTxServ = 3
    End Enum

    ''' <summary>
    ''' Calling mode: it picks the title text (4 and 5 have their own) and is handed to the list
    ''' loader and to account selection; mode 1 also re-enables frmSelecaoGarcom on close.
    ''' </summary>
    Private mi_Origem As Integer = 4      'modos de chamada:   1/4
    Private m_Cn As OleDbConnection
    ''' <summary>
    ''' Zero means no waiter chosen; the title then shows the logged-in operator instead.
    ''' </summary>
    Private m_IdGarcom As Integer = 0
    Private m_NomeGarcom As String = String.Empty

    Private mb_ShowMultiplasComandas As Boolean = False
    ''' <summary>
    ''' The same array goes to both LerConfigForm and SalvaConfigForm, so the size read at load and
    ''' the size saved at close use the same layout.
    ''' </summary>
    Private maDimensaoForm() As Integer = {20, 50, 500, 750}

    ''' <summary>
    ''' Set it before the form is shown, because the title chosen in Shown and the list loaded in
    ''' Load both read mi_Origem.
    ''' </summary>
    Public WriteOnly Property Origem() As Integer
        Set(value As Integer)
            mi_Origem = value
        End Set
    End Property

    Private Sub Formulario_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Icon = My.Resources.Clientes_ico

        'Ajusta tamanho do form
        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

        ' A restored maximized state is dropped, since Resize holds the width between 400 and 650.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
        Try
            ' Settings are read only if the connection opens; Finally closes it in every case,
            ' because CarregaContasClientes opens it again itself.
            If AbreConexaoBancoDados(m_Cn, True, Nothing) Then
                LerConfiguracoes()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            m_Cn.Close()
        End Try

        CarregaContasClientes()

    End Sub

    Private Sub Formulario_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ResizeListView1()

        ' Codes longer than 13 characters cannot be typed.
        CodigoCliente_ToolStripTextBox.MaxLength = 13
        ' Mono gives a ToolStripTextBox the width of its text (none while empty) whatever its Size;
        ' a minimum keeps the code box as wide as laid out, as on Windows.
        CodigoCliente_ToolStripTextBox.TextBox.MinimumSize = New Size(110, 0)

        ' The global waiter is taken only when none is set yet; for gidGarcom 7 the query ends
        ' "Id_Garcom = 7". If no row is found the id is kept but the name stays empty.
        If (m_IdGarcom = 0) AndAlso (m_Inicial.gidGarcom > 0) Then
            m_IdGarcom = m_Inicial.gidGarcom
            Dim oComando As Object
            Dim sSql As String = String.Format("SELECT Nome FROM Garcons WHERE Id_Garcom = {0}",
                                               m_Inicial.gidGarcom)
            oComando = Nothing
            If RegistroExiste(sSql, oComando, Nothing) Then
                m_NomeGarcom = oComando.ToString
            End If
        End If
        ApresentaDadosGarcom()

    End Sub

    Private Sub Formulario_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' Nothing is clamped while minimized. A width of 300 becomes 400 and 800 becomes 650;
        ' setting Width here can raise Resize again, but that pass finds the size already in
        ' range.
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If

        If Me.Width < 400 Then Me.Width = 400 'limita dimensões do forms para que não gere erro
        If Me.Width > 650 Then Me.Width = 650
        If Me.Height < 280 Then Me.Height = 280

        ResizeListView1()

    End Sub

    Private Sub Formulario_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode.Equals(Keys.Escape) OrElse e.KeyCode.Equals(Keys.F10) Then
            Me.Close()
        End If
    End Sub

    Private Sub Formulario_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        'salva tamanho e localização do form
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)

        If mi_Origem = 1 Then frmSelecaoGarcom.Enabled = True
        ' The connection lives as long as the form and is released only here.
        m_Cn.Dispose()
        Me.Dispose()

    End Sub

    Private Sub Formulario_Activated(sender As Object, e As EventArgs) Handles Me.Activated  'Chamado a cada ativação do form
        ' Tag holds the refresh seconds set in LerConfiguracoes and stays unset (CInt gives 0)
        ' when refreshing is off, so the timer restarts only if refreshing is configured;
        ' Deactivate stops it, so the list reloads only while this form is active.
        If CInt(Timer1.Tag) > 0 Then Timer1.Start()
    End Sub

    Private Sub Formulario_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Timer1.Stop()
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        HelpToolStripButton.PerformClick()
    End Sub

    Public Sub ApresentaDadosGarcom()
        ' TEXT_1 is the title for every mode other than 4 and 5; the waiter's name, or the
        ' operator's name with the "no waiter" note, is appended to it.
        Dim sTexto As String = My.Resources.F34_TIT_FORM_TEXT_1
        Select Case mi_Origem
            Case 4
                sTexto = My.Resources.F34_TIT_FORM_TEXT_2
            Case 5
                sTexto = My.Resources.F34_TIT_FORM_TEXT_3
        End Select

        Dim sNomeGarcom As String
        If (m_IdGarcom > 0) Then 'Selecionar Cliente - Garc: Fulano
            sNomeGarcom = m_NomeGarcom
            sTexto = String.Concat(sTexto, "   -   ", FirstCharToLower(My.Resources.R01_TIT_GARCOM), Space(2), sNomeGarcom)
        Else  'Selecionar Cliente - Operador: Fulano  (Sem Garçom)
            sNomeGarcom = m_Inicial.gsNomeUsuario
            sTexto = String.Concat(sTexto, "   -   ", My.Resources.F35_TIT_OPERADOR, Space(2), sNomeGarcom, "  *  (", My.Resources.F35_TIT_SEM_GARCOM.Trim, ")")
        End If

        Me.Text = sTexto

        Me.BringToFront()

    End Sub

    Private Sub ResizeListView1()

        With ListView1
            ' Column 0 takes 28.6% of the list width, held between 140 and 180; column 1 gets the
            ' rest less 24. Width 500 gives 143 and 333; width 700 gives 200, clamped to 180, and
            ' 496.
            .Columns(0).Width = CInt(.Width * 0.286)
            If .Columns(0).Width < 140 Then
                .Columns(0).Width = 140 'limita tamanho da coluna
            ElseIf .Columns(0).Width > 180 Then
                .Columns(0).Width = 180 'limita tamanho da coluna
            End If
            .Columns(1).Width = .Width - 24 - .Columns(0).Width
        End With

    End Sub

    Private Sub LerConfiguracoes()
        Dim oDR As OleDbDataReader
        Dim sSql As String
        Dim iTempo As Integer
        Try
            'Lendo configuração de tempo de refresh de status
            sSql = "SELECT TempoRefrescarContas, TempoQuadroMesasAberto, TempoAlertaContaSemMov, " & _
                   "ShowMultiplasComandas, CorQuadroCta FROM Parametros WHERE Id = 1"
            oDR = GetDataReader(m_Cn, sSql)
            If oDR.Read Then
                ' 15 seconds is the fallback when the column can't be read (a null throws and is
                ' ignored); 15 becomes an interval of 15000 ms. Zero or less leaves the timer off
                ' and Tag unset.
                iTempo = 15
                Try
                    iTempo = oDR.Item("TempoRefrescarContas")
                Catch ex As Exception
                End Try
                If iTempo > 0 Then
                    Timer1.Interval = iTempo * 1000
                    Timer1.Enabled = True
                    Timer1.Tag = iTempo
                    Timer1.Start()
                End If
                ' Passed on to SelecionaViaListView on each selection.
                mb_ShowMultiplasComandas = oDR!ShowMultiplasComandas

                Try
                    ' Any error converting CorQuadroCta leaves the list's designer color.
                    Me.ListView1.BackColor = ConverteRGBColor(oDR!CorQuadroCta.ToString)
                Catch ex As Exception
                End Try
            End If
            oDR.Close()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click

        'Zera o contador:
        ZeraTimer()

        ' Hands the connection, list, mode, waiter and multiple-comanda setting to the shared
        ' selection routine, then copies the selected item's text into the code box. Enter in the
        ' list comes here too.
        SelecFormComanda.SelecionaViaListView(m_Cn, ListView1, mi_Origem, m_IdGarcom, m_NomeGarcom, mb_ShowMultiplasComandas, FormWindowState.Normal)

        If ListView1.SelectedItems.Count > 0 Then
            CodigoCliente_ToolStripTextBox.Text = ListView1.SelectedItems(0).Text
        End If

    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ListView1_Click(ListView1, New EventArgs)
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        'zera o contador:
        ZeraTimer()
    End Sub

    Private Sub ListView1_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView1.MouseMove
        ' Mono also sends MouseMove to the list under a resting pointer each time the list is rebuilt
        ' (the refresh timer): only a move to another point counts as use.
        Static ultimo As Point
        ' A Static local keeps the last pointer position between calls.
        If e.Location = ultimo Then Exit Sub
        ultimo = e.Location
        'zera o contador:
        ZeraTimer()
    End Sub

    Private Sub CarregaContasClientes(Optional ByVal RenovarDados As Boolean = False)

        Dim oDT As DataTable
        Dim sSql As String

        Try
            ' Only the refresh button passes RenovarDados True, so only it runs the data renewal
            ' before the reload.
            m_Cn.Open()
            If (RenovarDados) Then
                'Faz updates para renovar dados itens cancelados e valores de pagto parcial para cálculo de subtotais
                OperQuadroCliente.RenovaDadosClientes(m_Cn)
            End If
            sSql = "SELECT Id_Conta, CodigoCliente, Ocupante, Aberta, Impressa, FecharConta, Status, TaxaServico FROM Contas " & _
                   " WHERE (desativada = 0 AND id_conta > @LimiteIdCliente) ORDER BY Ocupante"
            Using oAdpt As New OleDbCommand
                oAdpt.Connection = m_Cn
                ' 200000 is the same Id_Conta limit used when removing accounts without activity.
                oAdpt.Parameters.AddWithValue("@LimiteIdCliente", 200000)
                oDT = GetDataTable(oAdpt, sSql)
            End Using
            ' Closed before the list is rebuilt, so the connection is free again while items are
            ' added.
            m_Cn.Close()

            'Carga dos dados nas colunas(itens) e linhas(subitens) do listview
            'ListView1 -> referência ListView a ser carregada
            'oDT -> Objeto DataTable com dados das contas
            'MDIParent1.ImageList_CtaClientes -> Imagelist com as imagens dos contextos por conta
            ListViewContas.CarregaListViewClientes(Me.ListView1, oDT, MDIParent1.ImageList_CtaClientes, mi_Origem)
            oDT.Dispose()

        Catch ex As Exception
            m_Cn.Close()
            ' The refresh timer waits until the form is activated again, so a lasting error shows
            ' one message instead of one per tick.
            Timer1.Stop()
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Same Tag check as in Activated, so a tick never reloads when refreshing is off.
        If CInt(Timer1.Tag) > 0 Then RefrescaContas()

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Me.Close()
    End Sub
    ''' <summary>
    ''' Restarts each running timer from zero, so user activity postpones both the next reload and
    ''' the automatic close; a stopped timer is left stopped.
    ''' </summary>
    Private Sub ZeraTimer()
        Dim oTmr As System.Windows.Forms.Timer

        With Me
            oTmr = .Timer1
            ' In a single-line If both statements after the colon belong to Then, so Stop and
            ' Start run only for an enabled timer.
            If oTmr.Enabled Then oTmr.Stop() : oTmr.Start()

            oTmr = .Timer3
            If oTmr.Enabled Then oTmr.Stop() : oTmr.Start()
        End With


    End Sub

    Private Sub Ok_ToolStripButton_Click(sender As Object, e As EventArgs) Handles Ok_ToolStripButton.Click

        ' Acts only while the code box has focus; otherwise the click does nothing.
        If CodigoCliente_ToolStripTextBox.Focused Then

            'Caso usuário digite nome ao invés de código
            CodigoCliente_ToolStripTextBox.Text = CodigoCliente_ToolStripTextBox.Text.Trim
            ClienteExiste(CodigoCliente_ToolStripTextBox.Text)

        End If

    End Sub

    Private Sub CodigoCliente_ToolStripTextBox_Click(sender As Object, e As EventArgs) Handles CodigoCliente_ToolStripTextBox.Click

        ' Clicking the box clears it for a new code.
        CodigoCliente_ToolStripTextBox.Text = String.Empty

    End Sub

    Private Sub CodigoCliente_ToolStripTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CodigoCliente_ToolStripTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            'Caso usuário digite nome ao invés de código
            CodigoCliente_ToolStripTextBox.Text = CodigoCliente_ToolStripTextBox.Text.Trim
            ClienteExiste(CodigoCliente_ToolStripTextBox.Text)

        End If

    End Sub

    Private Sub CadastroClientes_ToolStripButton_Click(sender As Object, e As EventArgs) Handles CadastroClientes_ToolStripButton.Click

        Dim iIdCliente As Integer = 0

        ' Passing 0 instead of the default -1 suppresses the "not registered" message. Blank text
        ' leaves 0, an unknown code gives -1, and a known one gives its id, so the client form is
        ' always opened with one of these.
        ClienteExiste(CodigoCliente_ToolStripTextBox.Text, iIdCliente)

        With frmCadastroClientes
            .MdiParent = MDIParent1
            .PosicionarCliente = iIdCliente
            .Show()
            .BringToFront()
        End With

    End Sub

    Private Sub ContaCorrente_ToolStripButton_Click(sender As Object, e As EventArgs) Handles ContaCorrente_ToolStripButton.Click

        With frmContaCorrente
            .MdiParent = MDIParent1
            .PosicionarCliente = CodigoCliente_ToolStripTextBox.Text
            .Show()
            .BringToFront()
        End With

    End Sub

    Private Sub RemoveClienteSemMov_ToolStripButton_Click(sender As Object, e As EventArgs) Handles RemoveClienteSemMov_ToolStripButton.Click

        Dim sSql As String

        'Constroi o Sql para deleção das contas
        sSql = String.Format("UPDATE Contas SET Aberta = 0, Desativada = -1 WHERE " &
                             "(Desativada = 0 AND Id_Conta > {0}) AND " &
                             "(Id_Conta NOT IN (Select Distinct Id_Conta From Comanda Where Controle <> '*'))",
                             200000)
        m_Cn.Open()
        ExecutaSQL(m_Cn, sSql)
        m_Cn.Close()
        'carrega o listview:
        RefrescaContas()

    End Sub

    Private Sub RefrescaToolStripButton_Click(sender As Object, e As EventArgs) Handles RefrescaToolStripButton.Click

        ' The only caller that asks for the renewal before reloading.
        RefrescaContas(True)

    End Sub

    Private Sub SairToolStripButton_Click(sender As Object, e As EventArgs) Handles SairToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click

        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Quadro_de_Clientes_C_Corrente)

    End Sub

    Public Sub RefrescaContas(Optional ByVal RenovarDados As Boolean = False)

        'Carrega o listview com novo SELECT das contas ativas de clientes.
        CarregaContasClientes(RenovarDados)

    End Sub

    Private Sub LerCliente_ToolStripButton_Click(sender As Object, e As EventArgs) Handles LerCliente_ToolStripButton.Click
        'Leitura de Clientes para cadastro ou exibição para o operador

        Dim oPsqCliente As New PesquisaCliente

        If oPsqCliente.AbrePesquisa Then
            If ClienteExiste(oPsqCliente.CodigoCliente) Then
                ' The code box is filled only for a known client; ClienteExiste already reported
                ' an unknown one.
                CodigoCliente_ToolStripTextBox.Text = oPsqCliente.CodigoCliente
            End If
        End If

        oPsqCliente = Nothing

    End Sub

    Private Function ClienteExiste(ByVal Codigo As String, Optional ByRef Id_Cliente As Integer = -1) As Boolean

        Dim bRet As Boolean = False

        ' Blank input returns False at once, with no message and Id_Cliente untouched.
        If Codigo.Trim.Length = 0 Then Exit Function

        Dim oLeCliente As New LerCliente

        If oLeCliente.ClienteExiste(Codigo) Then
            ' On success an account is opened for the client, the list is reloaded and the new
            ' account selected.
            Id_Cliente = oLeCliente.Id_Cliente
            'Abre a conta do cliente e a localiza no listview.
            AbreContaCliente(oLeCliente.Id_Cliente, oLeCliente.CodigoCliente, oLeCliente.NomeCliente, oLeCliente.TaxaServico)
            bRet = True
        Else
            ' The message shows only when the caller left Id_Cliente at its default; either way it
            ' comes back as -1.
            If Id_Cliente = -1 Then
                MessageBox.Show(My.Resources.F22_MSG_CLIENTE_NAO_CADASTRADO,
                                My.Resources.ALL_TIT_CLIENTE,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)


            End If
            Id_Cliente = -1
        End If
        oLeCliente = Nothing

        Return bRet

    End Function

    Private Sub AbreContaCliente(ByVal Id_Cliente As Integer, ByVal CodigoCliente As String, ByVal Cliente As String, TaxaServico As Single)

        'abre uma conta para este cliente
        OperQuadroCliente.AbreContaCliente(m_Cn, Id_Cliente, CodigoCliente, Cliente, TaxaServico)
        'refresha listview:
        RefrescaContas()
        'e localiza o cliente no listview:
        LerContaNoListView(Id_Cliente)

    End Sub

    Private Function LerContaNoListView(ByVal Id_Conta As Integer) As Boolean

        Dim iIndex As Integer

        ' The account id is matched as text; -1 means no item matched and the method returns
        ' False.
        iIndex = c_ListView.BuscaIndexItem(Me.ListView1, Id_Conta.ToString)
        If iIndex > -1 Then
            Me.ListView1.Items(iIndex).EnsureVisible()
            ' Selecting raises SelectedIndexChanged, which restarts the timers.
            Me.ListView1.Items(iIndex).Selected = True
        End If

        Return iIndex > -1

    End Function

    Private Sub SelecionarGarcom_ToolStripButton_Click(sender As Object, e As EventArgs) Handles SelecionarGarcom_ToolStripButton.Click

        Dim oPsqGarcom As New PesquisaGarcom

        ' The waiter changes only when the search is confirmed; the new id and name are used in
        ' later selections and in the title.
        If oPsqGarcom.AbrePesquisa Then
            m_NomeGarcom = oPsqGarcom.NomeGarçom
            m_IdGarcom = oPsqGarcom.Id_Garçom
            ApresentaDadosGarcom()
        End If

        oPsqGarcom = Nothing

    End Sub

End Class
