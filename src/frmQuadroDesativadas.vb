' Shows the accounts that are deactivated and not hidden as large icons. The user can reactivate
' one by double-click or from the context menu, and can rename one from the context menu. Load
' restores the saved window layout and opens the shared connection to read the refresh time, sort
' order and background colour. It then applies permissions, closes the connection and fills the
' list, and each later query reopens and closes that same connection. A timer reloads the list
' periodically, any interaction with the list restarts its countdown, and HouveAtivacao tells the
' caller whether any account was reactivated.
Imports System.Data.OleDb

Public Class frmQuadroDesativadas

    ''' <summary>
    ''' Created by AbreConexaoBancoDados in Load and kept for the form's lifetime; each method opens
    ''' it just before its query and closes it afterwards, so it must be closed whenever another
    ''' method starts.
    ''' </summary>
    Private m_Cn As OleDbConnection
    ''' <summary>
    ''' When True the list is ordered by account name, otherwise by Id_Conta.
    ''' </summary>
    Private mbApresQuadroContasOA As Boolean = False
    ''' <summary>
    ''' Window layout as used by WndProc: index 0 is Y, 1 is X, 2 is height and 3 is width;
    ''' LerConfigForm fills it on load and SalvaConfigForm stores it on close.
    ''' </summary>
    Private maDimensaoForm() As Integer = {20, 50, 550, 850}
    ''' <summary>
    ''' Set only when the reactivating UPDATE reports at least one affected row.
    ''' </summary>
    Private mbHouveAtivacao As Boolean = False

    ''' <summary>
    ''' True depois que alguma conta foi reativada neste formulário.
    ''' </summary>
    Public ReadOnly Property HouveAtivacao() As Boolean
        Get
            Return mbHouveAtivacao
        End Get
    End Property

    ''' <summary>
    ''' &amp;H112 is WM_SYSCOMMAND and &amp;HF120 is SC_RESTORE; on restore the form is put back to
    ''' the stored layout, e.g. with the initial values it goes to X 50, Y 20 with size 850 by 550,
    ''' before the base class handles the message.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        'http://support.microsoft.com/kb/880375/pt-br
        If m.Msg = &H112 Then
            If m.WParam = New IntPtr(&HF120) Then
                Location = New Point(maDimensaoForm(1), maDimensaoForm(0))
                Size = New Size(maDimensaoForm(3), maDimensaoForm(2))
            End If
        End If

        ' Permite que o formulário base processe todos os outros têm 
        ' mensagens de comando.

        MyBase.WndProc(m)
    End Sub

    Private Sub frmQuadroDesativadas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Desativadas_ico

        LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)
        Try

            If AbreConexaoBancoDados(m_Cn, True, Nothing) Then

                ' Default colour as semicolon-separated RGB text, replaced by CorQuadroCta when
                ' the parameters row is found.
                Dim sCorFundo As String = "192;255;255"
                DadosConfiguracao(sCorFundo)

                Try
                    'DEFINE COR DE FUNDO
                    Me.ListView1.BackColor = Oper_Color.ConverteRGBColor(sCorFundo)
                Catch ex As Exception

                End Try

                ' Permissions are applied only for a level above zero; otherwise the menu items
                ' keep their designer state.
                If m_Inicial.gidNivel > 0 Then
                    'INDICA AS OPÇÕES QUE O PAPEL TEM PERMISSAO
                    ConfigPermissoes(m_Cn)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmQuadroDesativadas.Load")
        Finally
            m_Cn.Close()
        End Try

        ' Runs after the Finally has closed the connection, because CarregaContas opens it itself.
        CarregaContas()
    End Sub

    Private Sub frmQuadroDesativadas_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Closing here triggers FormClosed, which saves the layout.
        If e.KeyCode.Equals(Keys.F10) Then
            Me.Close()
        End If
    End Sub

    Private Sub frmQuadroDesativadas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The layout is saved before the connection and form are disposed.
        SalvaConfigForm(Me, maDimensaoForm, Nothing)
        m_Cn.Dispose()
        Me.Dispose()
    End Sub

    Private Sub frmQuadroDesativadas_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Quadro_de_Contas_Desativadas)
    End Sub

    Private Sub frmQuadroDesativadas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'INICIA O TIMER PARA RECARREGAR O QUADRO DE CONTAS
        If CType(Timer1.Tag, Integer) > 0 Then
            ' Restarts refreshing when the form regains focus, but only if a positive refresh time
            ' was stored in the Tag.
            Timer1.Start()
        End If
    End Sub

    Private Sub DadosConfiguracao(ByRef sCorFundo As String)
        Try
            Dim sSql As String = "SELECT TempoRefrescarContas, ApresQuadroContasOA, CorQuadroCta FROM Parametros WHERE Id = 1"

            Dim dR As OleDbDataReader = GetDataReader(m_Cn, sSql)

            ' Only the row with Id 1 is read; if it is missing, ordering stays by Id, the default
            ' colour remains and no timer starts.
            If dR.Read Then
                mbApresQuadroContasOA = dR.Item("ApresQuadroContasOA")

                sCorFundo = dR.Item("CorQuadroCta").ToString

                ' Fallback of 15 seconds, used when TempoRefrescarContas cannot be converted.
                Dim iTempoRefrescarContas As Integer = 15

                Try
                    iTempoRefrescarContas = dR.Item("TempoRefrescarContas")
                Catch ex As Exception

                End Try

                ' Seconds become milliseconds, so 15 gives an Interval of 15000; the Tag keeps the
                ' seconds so Tick and Activated can tell whether refreshing is on, and zero or
                ' negative values leave the timer unstarted.
                If iTempoRefrescarContas > 0 Then
                    Timer1.Interval = iTempoRefrescarContas * 1000
                    Timer1.Enabled = True
                    Timer1.Tag = iTempoRefrescarContas
                    Timer1.Start()
                End If
            End If

            dR.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmQuadroDesativadas.DadosConfiguracao")
        End Try

    End Sub

    Private Sub CarregaContas()
        Try

            Dim sSql As String

            m_Cn.Open()

            If mbApresQuadroContasOA Then
                sSql = "ORDER BY Nome"
            Else
                sSql = "ORDER BY Id_Conta"
            End If

            ' Selects deactivated, non-hidden accounts with Id_Conta below the parameter value
            ' 100000, ordered as chosen above.
            sSql = String.Format("SELECT Id_Conta, Nome, Desativada FROM Contas  WHERE (Desativada = True AND Ocultar = False AND Id_Conta < @MaiorIdConta) {0}", sSql)

            Dim dt As DataTable = GetDataTable(m_Cn, sSql, "@MaiorIdConta", 100000)

            CarregaListViewContas(ListView1, dt)

            dt.Dispose()

        Catch ex As Exception
            ' Stops the timer so a failing query does not show the same message on every tick.
            Timer1.Stop()
            MessageBox.Show(ex.Message, "frmQuadroDesativadas.CarregaContas")
        Finally
            Try
                m_Cn.Close()
            Catch ex As Exception

            End Try
        End Try
    End Sub

    Private Sub CarregaListViewContas(ByRef ListView1 As ListView, ByRef dt As DataTable)
        Try

            With ListView1
                ' Clear also removes columns and selection, so each reload rebuilds the whole
                ' list.
                .Clear()

                .View = View.LargeIcon
                .LargeImageList = ImageList1
                .Scrollable = True

                Dim lvItem As ListViewItem
                Dim dr As DataRow

                For Each dr In dt.Rows
                    lvItem = New ListViewItem(dr.Item("Nome").ToString, 0)
                    lvItem.Tag = dr.Item("Id_Conta")
                    ' The key is the account id as text, so an item can be looked up by id.
                    lvItem.Name = lvItem.Tag.ToString
                    ' In VB CInt(True) is -1, so Abs maps True to image 1 and False to image 0;
                    ' this query only returns True rows, so every item gets image 1.
                    lvItem.ImageIndex = Math.Abs(CInt(dr.Item("Desativada")))

                    .Items.Add(lvItem)
                Next

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmQuadroDesativadas.CarregaListViewContas")
        End Try
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItems.Count > 0 Then
            ' Tag holds the Id_Conta stored when the list was loaded.
            AtivaConta(ListView1.SelectedItems(0).Tag)
        End If
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ZeraTimer()
    End Sub

    Private Sub ListView1_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.ItemActivate
        ZeraTimer()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        ZeraTimer()
    End Sub

    Private Sub ListView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
        ZeraTimer()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'QUANDO A INTERVAL DO TIMER FICAR DEFINIDA PARA SOMENTE 1 VEZ
        'DEVE DEFINIR A PROPRIEDADE TAG DO TIMER = 0 DESABILITANDO O REFRESH DO QUADRO DE CONTAS

        If CType(Timer1.Tag, Integer) > 0 Then
            ' A Tag of 0 or less means refreshing is off, so the tick reloads nothing.
            CarregaContas()
        End If
    End Sub

    Private Sub ZeraTimer()
        'INICIA AGAIN, ZERANDO O TIMER1
        If Timer1.Enabled Then
            Timer1.Stop()
            ' Stopping and starting pushes the next reload a full interval away, so a refresh does
            ' not clear the list while the user is working in it; nothing happens when the timer
            ' is off.
            Timer1.Start()
        End If
    End Sub

    Private Sub ConfigPermissoes(ByRef cn As OleDbConnection)

        Dim bPermissoes() As Boolean = New Boolean(8) {}
        GetPermissao(bPermissoes, 3)

        'Permissao de Papeis e recuperação de Dados
        Dim bCadastro(3) As Boolean
        ' Element 1 of the returned rights controls both reactivating and renaming.
        LerPermissaoCadastro(cn, m_Inicial.gidNivel, m_Inicial.gidPapel, 1110, bCadastro)

        AtivarConta_ToolStripMenuItem.Enabled = bCadastro(1)
        NomeConta_ToolStripTextBox.Enabled = bCadastro(1)

    End Sub

    ''' <summary>
    ''' The confirmation title uses the first selected item's text, so this must be called while an
    ''' item is selected; after the update the reload drops the account, since only deactivated
    ''' accounts are listed.
    ''' </summary>
    Private Sub AtivaConta(ByVal id_conta As Integer)
        'Funcão comumm para ativar conta

        If MessageBox.Show(My.Resources.F36_MSG_CONF_ATIVAR_CONTA, _
                           String.Concat(My.Resources.F36_MSG_ATIVAR_CONTA, Space(1), ListView1.SelectedItems(0).Text), _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

            Try
                Dim sSql As String = "UPDATE Contas SET Desativada = 0 WHERE Id_Conta = @Id_Conta"

                m_Cn.Open()
                If ExecutaSQL(m_Cn, sSql, "@Id_Conta", id_conta) > 0 Then mbHouveAtivacao = True

                m_Cn.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmQuadroDesativadas.AtivaConta")
            End Try
            ' The reload runs even when the update failed, so the list matches the database.
            CarregaContas()
        End If
    End Sub

    Private Sub NomeConta_ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AtivarConta_ToolStripMenuItem.Click
        If ListView1.SelectedItems.Count > 0 Then AtivaConta(ListView1.SelectedItems(0).Tag)
    End Sub

    Private Sub NomeConta_ToolStripTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NomeConta_ToolStripTextBox.LostFocus
        If ListView1.SelectedItems.Count > 0 Then
            'SE O TEXTO FOR ALTERADO SALVA A ALTERAÇÃO
            NomeConta_ToolStripTextBox.Text = NomeConta_ToolStripTextBox.Text.Trim

            ' Saves only when the trimmed text differs from the item's current text; the id comes
            ' from the Tag set when the menu opened.
            If Not NomeConta_ToolStripTextBox.Text.Equals(ListView1.SelectedItems(0).SubItems(0).Text) Then
                SalvaNomeContaMenuContexto(NomeConta_ToolStripTextBox.Tag, NomeConta_ToolStripTextBox.Text)
            End If
        End If
    End Sub

    Private Sub SalvaNomeContaMenuContexto(ByVal id_conta As Integer, ByVal nomeconta As String)
        ' A negative id or an empty name skips the update.
        If id_conta > -1 AndAlso Not nomeconta.Equals(String.Empty) Then
            Try
                m_Cn.Open()

                Dim sSql As String = "UPDATE Contas SET Nome = @Nome WHERE Id_Conta = @Id_Conta"

                ExecutaSQL(m_Cn, sSql, "@Nome", nomeconta, "@Id_Conta", id_conta)

                'SETA O NOVO NOME MESMO SEM RECARREGAR DO BANCO DE DADOS
                ListView1.SelectedItems(0).Text = NomeConta_ToolStripTextBox.Text
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmQuadroDesativadas.SalvaNomeContaMenuContexto")
            Finally
                m_Cn.Close()
                ' Closes the context menu whether or not the update succeeded.
                Me.ContextMenuStrip1.Close()
            End Try
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If ListView1.SelectedItems.Count = 0 Then
            ' Without a selection the menu is not shown, so its handlers can rely on
            ' SelectedItems(0).
            e.Cancel = True
        Else
            NomeConta_ToolStripTextBox.Text = ListView1.SelectedItems(0).SubItems(0).Text
            NomeConta_ToolStripTextBox.Tag = ListView1.SelectedItems(0).Tag

            ' Focus and SelectAll let the user type a new name at once.
            NomeConta_ToolStripTextBox.Focus()
            NomeConta_ToolStripTextBox.SelectAll()
        End If
    End Sub

End Class
