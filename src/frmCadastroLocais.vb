' Edits the Locais table and, for the computer given by gidComputador, that local's LocalTerminal
' row, all from one form. On load it reads permissions and adds any missing LocalTerminal rows for
' this terminal. It then fills the printer, font, style and unit lists, and lists every local in
' ListView1. m_dtLoc and m_dtTer hold only the selected local and its terminal row, bound to the
' controls through BindingSource1 and BindingSource2. Clicking a list item goes through
' LerRegistro, which first offers to save pending changes; saving goes through SalvaDataTable,
' which writes both tables and rebuilds the list. mbAddNewItem, mbEditItem and maPermissao decide
' in AtivaBotoes which toolbar buttons are enabled, and m_Cn is opened and closed around each
' database step.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class frmCadastroLocais
    ''' <summary>
    ''' Table name passed to SalvaDados.SalvaDataTable and to ProximoCodigo for the next code.
    ''' </summary>
    Private Const kNomeTabLoc As String = "Locais"
    Private oPrimaryKeyLoc() = New Object() {"Id_Local"}
    Private Const kNomeTabTer As String = "LocalTerminal"
    Private oPrimaryKeyTer() = New Object() {"Id_Terminal", "Id_Local"}
    ''' <summary>
    ''' Opened by AbreConexaoBancoDados in Load and then closed; every later method opens it and
    ''' closes it in a Finally, so it must be closed between calls. It is disposed in FormClosed.
    ''' </summary>
    Private m_Cn As OleDbConnection
    ''' <summary>
    ''' Holds at most the one Locais row that LerRegistro fetched, or the row added by the New
    ''' button; the full list lives only in ListView1.
    ''' </summary>
    Private m_dtLoc As New DataTable
    ''' <summary>
    ''' Holds the LocalTerminal row keyed by this terminal (gidComputador) and the local in m_dtLoc.
    ''' </summary>
    Private m_dtTer As New DataTable

    ''' <summary>
    ''' Default bounds handed to both ConfigForm.LerConfigForm and ConfigForm.SalvaConfigForm.
    ''' </summary>
    Private maDimensaoForm() As Integer = {50, 50, 510, 636}
    Private maPermissao(2) As Boolean ' 0 = Inclusão, 1 = Alteração, 2 = Exclusão
    ''' <summary>
    ''' Mode flags: adding a new local or editing a loaded one. AtivaBotoes(False) clears both, and
    ''' TextBox_Validating does nothing while both are False.
    ''' </summary>
    Private mbAddNewItem As Boolean = False
    Private mbEditItem As Boolean = False


    ''' <summary>
    ''' Each step depends on the one before: the terminal rows must exist before any record is read,
    ''' and the tables need their columns before controls can be bound to them.
    ''' </summary>
    Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = My.Resources.Resources.Locais_ico

        'Configuração do Form
        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

        'O Form não deve abrir Maximizado para poder controlar seu tamanho
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        'Cria uma conexão com o Banco de Dados
        If AbreConexaoBancoDados(m_Cn, True, Nothing) Then
            Try
                LerPermissoes()
                ' Uses the connection as AbreConexaoBancoDados left it; it is closed right after
                ' because LerDados and LerRegistro open it themselves.
                InsereRegistrosLocalTerminal(m_Cn)
                m_Cn.Close()
                CarregaImpressoras()

                CarregaFontes(Fonte_ComboBox)
                CarregaEstiloeUnidGrafica()

                'Carrega dados nos DataSets
                LerDados()
                ' Queries with Id_Local = -1, so the tables get their columns for the bindings
                ' without selecting a local. The Else branch in LerRegistro then sets the default
                ' radio button.
                LerRegistro(-1)

                'Define a fonte de dados de cada controle
                BindingSource1.DataSource = m_dtLoc
                BindingSource2.DataSource = m_dtTer

                'Associa ao navegador
                Me.BindingNavigator1.BindingSource = Me.BindingSource1

                'Associa os BindingSource aos TextBox
                AssociarDataBinding()
                ' Mono's Binding drops the formattingEnabled argument: set here as the bindings ask, so empty
                ' values pass to and from the rows as on .NET (a new row's empty flag no longer throws).
                For Each b As Binding In BindingSource1.CurrencyManager.Bindings : b.FormattingEnabled = True : Next
                For Each b As Binding In BindingSource2.CurrencyManager.Bindings : b.FormattingEnabled = True : Next

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Delete is shown only for gidNivel below 2. The form starts in browse mode with the edit
    ''' panels disabled. The code box stays read-only until AtribuiValorPadrao unlocks it for a new
    ''' local.
    ''' </summary>
    Private Sub frmCadastroLocais_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Esconde os botões excluir, imprimir
        Me.BindingNavigatorDeleteItem.Visible = (gidNivel < 2)
        Me.BindingNavigatorPrint.Visible = False
        AtivaBotoes(False)

        Me.Codigo.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Width is held at exactly 640 unless gbLiberarWidthForm is set; in that case 640 is only the
    ''' minimum. Height is never below 480. A minimized form is left alone.
    ''' </summary>
    Private Sub Formulario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'Verifica o tamanho da tela que está sendo exibido
        If Not (Me.WindowState = FormWindowState.Minimized) Then

            If m_Inicial.gbLiberarWidthForm Then
                If Me.Width < 640 Then
                    Me.Width = 640
                End If
            Else
                Me.Width = 640
            End If

            If Me.Height < 480 Then
                Me.Height = 480
            End If
        End If
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets the close go on even if a step here throws. EndEdit first commits
    ''' edits in progress, so dtHasChanges sees them.
    ''' </summary>
    Private Sub Formulario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        Dim iResposta As Integer

        e.Cancel = False

        Me.BindingSource1.EndEdit()
        Me.BindingSource2.EndEdit()

        'Pergunta se deseja salvar as alterações caso haja
        If Me.dtHasChanges Then
            ' Modified rows without edit permission: the sub exits with e.Cancel False, so the
            ' form closes without asking and the changes are not saved.
            If AlterarNaoPermitido() Then
                Exit Sub
            End If
            ' Cancel keeps the form open. Yes saves and then closes, unless the save fails.
            iResposta = MessageBox.Show(My.Resources.Resources.ALL_MSG_DESEJA_SALVAR, My.Resources.Resources.ALL_TIT_SALVA_ALTERACAO, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Select Case iResposta
                Case DialogResult.Yes
                    'O Usuário deseja salvar
                    BindingNavigatorSaveItem_Click(BindingNavigatorSaveItem, New System.EventArgs())
                    ' The changes are still pending only if the save did not go through, and then
                    ' the form stays open.
                    e.Cancel = Me.dtHasChanges
                Case DialogResult.No
                    'Sai sem salvar
                Case Else
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Saves the form bounds, releases the connection and disposes the form; errors are skipped.
    ''' </summary>
    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next

        'Salva configuração Localização e Tamanho form
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)

        'Fecha conexão com o Banco de Dados
        m_Cn.Dispose()

        'Descarrega o form da memória
        Me.Dispose()

    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        BindingNavigatorHelp.PerformClick()
    End Sub

    Private Sub LerPermissoes()
        ' Loads the add, edit and delete flags for cadastro 1150 into maPermissao, for this user's
        ' level and role.
        LerPermissaoCadastro(m_Cn, gidNivel, gidPapel, 1150, maPermissao)
    End Sub

    ''' <summary>
    ''' True only when a row in either table is Modified and edit permission (maPermissao(1)) is
    ''' False. Added rows do not count, so a new local is never blocked here. Example: an existing
    ''' local was edited and maPermissao is {True, False, True}, which gives True.
    ''' </summary>
    Private Function AlterarNaoPermitido() As Boolean
        Dim bRtn As Boolean = False

        'Verifica se pode Alterar o Cadastro
        Dim iDtHasChanges As Integer = If(DataTableHasChanges(m_dtLoc, DataRowState.Modified) OrElse DataTableHasChanges(m_dtTer, DataRowState.Modified), 1, 0)
        ' The 1 or 0 becomes True or False here.
        bRtn = iDtHasChanges
        If bRtn AndAlso Not maPermissao(1) Then
            bRtn = True
        Else
            bRtn = False
        End If
        Return bRtn
    End Function

#Region "Carrega Impressora"

    ''' <summary>
    ''' Each installed printer name is appended to the combo. An error while listing them is
    ''' swallowed and leaves the items added so far.
    ''' </summary>
    Private Sub CarregaImpressoras()
        Dim sPrinterName As String
        Try
            For Each sPrinterName In PrinterSettings.InstalledPrinters
                Impressora_ComboBox.Items.Add(sPrinterName)
            Next
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Carrega Estilo e Unidade gráfica"

    ''' <summary>
    ''' Both combos are bound by SelectedIndex, so the stored number is the position in these lists.
    ''' Positions 0 to 2 line up with System.Drawing.FontStyle Regular, Bold and Italic, and 0 to 6
    ''' with the GraphicsUnit members in enum order.
    ''' </summary>
    Private Sub CarregaEstiloeUnidGrafica()
        With FontStyle_ComboBox
            .Items.Add("Regular")
            .Items.Add(My.Resources.F14_MSG_COMBO_NEGRITO) 'Negrito
            .Items.Add(My.Resources.F14_MSG_COMBO_ITALICO) 'Itálico
            .SelectedIndex = 0
            .ValueMember = "FontStyle"
        End With

        With GraphicsUnit_ComboBox
            .Items.Add("Word")
            .Items.Add("Display")
            .Items.Add("Pixel")
            .Items.Add("Point")
            .Items.Add("Inch")
            .Items.Add("Document")
            .Items.Add("Milimeter")
            .SelectedIndex = 0
            .ValueMember = "GraphicsUnit"
        End With
    End Sub

#End Region

''' <summary>
''' Every binding has formatting enabled. Codigo carries both keys: Text is Locais.Id_Local and Tag
''' is LocalTerminal.Id_Local, which is why AtribuiValorPadrao sets Tag together with Text.
''' </summary>
Private Sub AssociarDataBinding()
        Try
            'Locais
            With Me
                .Codigo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "Id_Local", True))
                .Nome.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "Nome", True))
                .EnviarRelatorio_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BindingSource1, "EnviarRelatorio", True))
                .SaltoFinalRelatorio.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "SaltoFinalRelatorio", True))
                .TempoCancelarPedido.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "TempoCancelarPedido", True))
                .OndeEnviarPedido_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "OndeEnviarPedido", True))
                ' SelectedValue relies on the DataSource and ValueMember Id_Local that
                ' IncluiItemsListView1 gives this combo.
                .LocalReplicar_ComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.BindingSource1, "Id_ReplicarPedido", True))
                .NaoZerarPedido_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BindingSource1, "NaoZerarPedido", True))
            End With

            'LocalTerminal
            With Me
                .Codigo.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.BindingSource2, "Id_Local", True))
                .Id_Terminal_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "Id_Terminal", True))
                .Impressora_ComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "Impressora", True))
                .Fonte_ComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "Fonte", True))
                .TamanhoFonte_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "TamanhoFonte", True))
                .AcionarGaveta_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BindingSource2, "AcionarGaveta", True))
                .ComandoGaveta_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "ComandoGaveta", True))
                .CaracterSaltoLinha_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "CaracterSaltoLinha", True))
                .NomePapel_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "NomePapel", True))
                .PapelLeft_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "PapelLeft", True))
                .PapelTop_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "PapelTop", True))
                .PapelBottom_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "PapelBottom", True))
                .ModoImpressao_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BindingSource2, "ModoImpressao", True))
                .LarguraPapel_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "LarguraPapel", True))
                .AlturaPapel_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource2, "AlturaPapel", True))
                ' The index, not the text, is stored: for example the bold entry saves 1.
                .FontStyle_ComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedIndex", Me.BindingSource2, "FontStyle", True))
                .GraphicsUnit_ComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedIndex", Me.BindingSource2, "GraphicsUnit", True))
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroLocais.AssociarDataBinding")
        End Try
    End Sub

    ''' <summary>
    ''' Reads every local into a temporary table used only to rebuild ListView1 and the replicate
    ''' combo; m_dtLoc is not touched. It opens m_Cn itself, so the connection must be closed when
    ''' this is called.
    ''' </summary>
    Private Sub LerDados()
        Dim sSQL As String
        sSQL = "SELECT Id_Local, Nome, EnviarRelatorio, SaltoFinalRelatorio, TempoCancelarPedido" & _
                " FROM Locais" & _
                " ORDER BY Id_Local"
        Try
            m_Cn.Open()
            Dim dt As DataTable = GetDataTable(m_Cn, sSQL, New Object() {})
            CarregaListView1(dt)
            dt.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroLocais.LerDados")
        Finally
            m_Cn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Loads one local and this terminal's row for it. If the user chose to save and rows still
    ''' have changes afterwards, the save failed, and the current record stays on screen.
    ''' </summary>
    Private Sub LerRegistro(ByVal Id_Local As Integer)

        ' When the user chooses to save, the record asked for is loaded after the save, unless
        ' it failed.
        If SalvouAlteração() AndAlso Me.dtHasChanges Then
            Exit Sub
        End If

        'Limpa os DataTables
        Try
            ' Errors from clearing are ignored so that the reload still runs.
            Me.m_dtLoc.Clear()
            Me.m_dtTer.Clear()
        Catch ex As Exception
        End Try

        Try
            Dim sSQL As String
            Dim oPrimaryKey As Object()
            m_Cn.Open()
            sSQL = "SELECT Id_Local, Nome, EnviarRelatorio, TempoCancelarPedido," +
                        " SaltoFinalRelatorio, OndeEnviarPedido, Impressora, Fonte, TamanhoFonte," +
                        " Id_ReplicarPedido, NaoZerarPedido" +
                        " FROM Locais" +
                        " WHERE Id_Local = @Id_Local"
            ' Fills m_dtLoc in place, so BindingSource1 keeps pointing at the same table.
            Oper_Dados.GetDataTable(Me.m_dtLoc, Me.m_Cn, sSQL, New Object() {"@Id_Local", Id_Local})
            ' The primary key lets the saved rows be matched by Id_Local.
            Me.m_dtLoc.PrimaryKey = New DataColumn() {Me.m_dtLoc.Columns("Id_Local")}

            sSQL = "SELECT Id_Terminal, Id_Local, Impressora, Fonte, TamanhoFonte," +
                    " AcionarGaveta, ComandoGaveta, CaracterSaltoLinha, NomePapel," +
                    " PapelLeft, PapelTop, PapelBottom, LarguraPapel, AlturaPapel," +
                    " ModoImpressao, FontStyle, GraphicsUnit" +
                    " FROM LocalTerminal" +
                    " WHERE (Id_Terminal = @Id_Terminal AND Id_Local = @Id_Local)"
            ' The terminal row is read for this computer only. InsereRegistrosLocalTerminal
            ' created it at load for every local that existed then.
            Oper_Dados.GetDataTable(Me.m_dtTer, Me.m_Cn, sSQL, New Object() {"@Id_Terminal", gidComputador, "@Id_Local", Id_Local})
            oPrimaryKey = New Object() {"Id_Terminal", "Id_Local"}
            Oper_Dados.DefinePrimaryKey(Me.m_dtTer, oPrimaryKey)
            ' A found local switches to edit mode. AcceptChanges marks the freshly read rows
            ' unchanged, so dtHasChanges reports only what the user changes later.
            If m_dtLoc.Rows.Count > 0 Then
                Me.mbEditItem = True
                AtivaBotoes(True)
                m_dtLoc.AcceptChanges()
                m_dtTer.AcceptChanges()
                ' Reads the OndeEnviarPedido value that the bound text box now shows and checks
                ' the matching radio button.
                AtribuirRadioButton()
                ' Needs a row in m_dtTer: with no terminal row, Rows(0) throws and the Catch below
                ' shows the message.
                AtribuiComboStyle(m_dtTer)
            Else
                ' No local found, as in the call with -1 at load: the default destination is
                ' printer (0).
                Impressora_RadioButton.Checked = True
                OndeEnviarPedido_TextBox.Text = "0"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroLocais.LerRegistro")
        Finally
            m_Cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' CToInt is called with 0 as the fallback, so these two columns select index 0 on both combos
    ''' when they are empty.
    ''' </summary>
    Private Sub AtribuiComboStyle(ByVal dt As DataTable)
        FontStyle_ComboBox.SelectedIndex = CToInt(dt.Rows(0).Item("FontStyle"), 0)
        GraphicsUnit_ComboBox.SelectedIndex = CToInt(dt.Rows(0).Item("GraphicsUnit"), 0)
    End Sub

    ''' <summary>
    ''' Text that does not parse leaves 0 and checks the printer button. A number outside 0 to 2
    ''' leaves all three radio buttons as they were.
    ''' </summary>
    Private Sub AtribuirRadioButton()
        Dim iOndeEnviarPedido As Integer = 0
        Try
            iOndeEnviarPedido = CInt(OndeEnviarPedido_TextBox.Text)
        Catch ex As Exception
        End Try

        Select Case iOndeEnviarPedido
            Case 0
                Impressora_RadioButton.Checked = True
            Case 1
                Monitor_RadioButton.Checked = True
            Case 2
                ImpressoraeMonitor_RadioButton.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' True when either table has changes as DataTableHasChanges reports them.
    ''' </summary>
    Private Function dtHasChanges() As Boolean
        Return DataTableHasChanges(m_dtLoc, 0) OrElse DataTableHasChanges(m_dtTer, 0)
    End Function

    ''' <summary>
    ''' Returns True only when the user answered Yes and a save was attempted. It returns False when
    ''' nothing changed, when edits lack permission, or when the answer is No, so LerRegistro checks
    ''' dtHasChanges afterwards to tell whether the save went through.
    ''' </summary>
    Private Function SalvouAlteração() As Boolean
        On Error Resume Next

        BindingSource1.EndEdit()
        BindingSource2.EndEdit()

        'Verifica se existe alguma alteração pendente
        If dtHasChanges() Then
            ' Without edit permission, pending edits are cancelled and False is returned without
            ' asking.
            If AlterarNaoPermitido() Then
                BindingSource1.CancelEdit()
                BindingSource2.CancelEdit()
                Exit Function
            End If
            Dim iResposta As Integer = MessageBox.Show(My.Resources.Resources.ALL_MSG_DESEJA_SALVAR, My.Resources.Resources.ALL_TIT_SALVA_ALTERACAO, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Select Case iResposta
                Case DialogResult.Yes
                    'O Usuário deseja salvar
                    Me.Validate()
                    SalvaDataTable()
                    SalvouAlteração = True
                    Exit Function
                Case DialogResult.No
                    BindingSource1.CancelEdit()
                    BindingSource2.CancelEdit()
            End Select
        End If
    End Function

    ''' <summary>
    ''' Copies the radio choice into OndeEnviarPedido first, so the bound column gets it. Save
    ''' errors are shown and caught, and the list reload and browse mode that follow run either way.
    ''' </summary>
    Private Sub SalvaDataTable()
        Dim idx As Integer
        Dim Id_ReplicarPedido As Integer

        AtribuirOndeEnviarPedido()
        If dtHasChanges() Then
            ' Remembers the list position for the current mode and code, so RetornaPosicaoListView
            ' can select the same local again after LerDados rebuilds the list.
            idx = PosicaoListView.GuardaPosicaoListView(Me.ListView1, mbAddNewItem, mbEditItem, Codigo.Text)
            ' Read before LerDados, which replaces the DataSource of LocalReplicar_ComboBox and
            ' loses its selection. It is put back at the end. A deleted row cannot be read (and it throws).
            If m_dtLoc.Rows(0).RowState <> DataRowState.Deleted Then Id_ReplicarPedido = CInt(m_dtLoc.Rows(0).Item("Id_ReplicarPedido"))
            Try
                m_Cn.Open()
                ' Locais is written before LocalTerminal, on the same open connection.
                SalvaDados.SalvaDataTable(m_Cn, m_dtLoc, kNomeTabLoc, Nothing, Nothing, Nothing)
                SalvaDados.SalvaDataTable(m_Cn, m_dtTer, kNomeTabTer, Nothing, Nothing, Nothing)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmCadastroLocais.SalvaDataTable")
            Finally
                m_Cn.Close()
            End Try

            'Relê a tabela para incluir registros que tenham sido gerados automaticamente.
            LerDados()
            PosicaoListView.RetornaPosicaoListView(Me.ListView1, idx, mbAddNewItem)

            ' Puts back the selection read before LerDados reset the combo's DataSource.
            LocalReplicar_ComboBox.SelectedValue = Id_ReplicarPedido

            ' Back to browse mode; this also clears mbAddNewItem and mbEditItem.
            AtivaBotoes(False)
        End If
    End Sub

    ''' <summary>
    ''' Selects the item at idxlst and scrolls it into view; idxlst must be a valid index in
    ''' ListView1.
    ''' </summary>
    Private Sub PosicionaItemListView(ByVal idxlst As Integer)
        ListView1.Items(idxlst).Selected = True
        ListView1.Items(idxlst).EnsureVisible()
    End Sub

    ''' <summary>
    ''' The radio buttons map to 0 printer, 1 monitor, 2 both. If none is checked, the text is left
    ''' as it is.
    ''' </summary>
    Private Sub AtribuirOndeEnviarPedido()
        If Impressora_RadioButton.Checked Then
            OndeEnviarPedido_TextBox.Text = "0"
        ElseIf Monitor_RadioButton.Checked Then
            OndeEnviarPedido_TextBox.Text = "1"
        ElseIf ImpressoraeMonitor_RadioButton.Checked Then
            OndeEnviarPedido_TextBox.Text = "2"
        End If
    End Sub


    ''' <summary>
    ''' The code and paper-size boxes share this handler, and every key press goes through SoNumero.
    ''' </summary>
    Private Sub Codigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codigo.KeyPress, AlturaPapel_TextBox.KeyPress, LarguraPapel_TextBox.KeyPress, PapelLeft_TextBox.KeyPress, PapelTop_TextBox.KeyPress, PapelBottom_TextBox.KeyPress
        SoNumero(e.KeyChar, 0, "")
    End Sub

    ''' <summary>
    ''' Enter moves to the next control, as Tab does.
    ''' </summary>
    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Codigo.KeyDown, Nome.KeyDown
        If e.KeyValue = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Checks run only while adding or editing. Val reads the leading number, so "12a" passes as
    ''' 12, while "abc" or "0" gives 0 and is rejected.
    ''' </summary>
    Private Sub TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Codigo.Validating, Nome.Validating
        On Error Resume Next

        e.Cancel = False
        If Not (Me.mbAddNewItem OrElse Me.mbEditItem) Then
            Exit Sub
        End If

        Dim tb As TextBox = DirectCast(sender, TextBox)

        Select Case tb.Name
            Case "Codigo"
                If Val(tb.Text) = 0 Then
                    MessageBox.Show(My.Resources.F14_MSG_CODIGO_BRANCO, My.Resources.Resources.ALL_TIT_CODIGO, MessageBoxButtons.OK, MessageBoxIcon.Information) 'Código não pode ser Branco!!
                    e.Cancel = True
                End If
            Case "Nome"
                If tb.Text.Trim.Length = 0 Then
                    MessageBox.Show(My.Resources.F14_MSG_LOCAL_BRANCO, My.Resources.Resources.ALL_TIT_DESCRICAO, MessageBoxButtons.OK, MessageBoxIcon.Information) 'Local não pode ser Branco!!
                    e.Cancel = True
                End If
        End Select

        ' When editing an existing local, a failed check reverts the pending edits. When adding,
        ' the values stay so the user can correct them.
        If e.Cancel AndAlso Not Me.mbAddNewItem Then
            Me.BindingSource1.CancelEdit()
            Me.BindingSource2.CancelEdit()
        End If
    End Sub


    ''' <summary>
    ''' CheckedChanged also fires on the button that is being unchecked; only the newly checked one
    ''' updates the text.
    ''' </summary>
    Private Sub Monitor_RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Impressora_RadioButton.CheckedChanged, Monitor_RadioButton.CheckedChanged, ImpressoraeMonitor_RadioButton.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            AtribuirOndeEnviarPedido()
        End If
    End Sub

    ''' <summary>
    ''' Checked shows the box in brown bold, unchecked in black regular.
    ''' </summary>
    Private Sub AlteraCor_CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnviarRelatorio_CheckBox.CheckedChanged
        Dim Cor As Color = Color.Black
        Dim Fonte As FontStyle = FontStyle.Regular
        If DirectCast(sender, CheckBox).Checked Then
            Cor = Color.Brown
            Fonte = FontStyle.Bold
            DirectCast(sender, CheckBox).Font = New Font("Microsoft Sans Serif", 8.25, Fonte)
        End If
        DirectCast(sender, CheckBox).ForeColor = Cor
        DirectCast(sender, CheckBox).Font = New Font("Microsoft Sans Serif", 8.25, Fonte)
    End Sub

    ''' <summary>
    ''' Clears any loaded local, then adds one row to each table; the two rows together become the
    ''' new local and its terminal row.
    ''' </summary>
    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        Try
            If (Me.BindingSource1.Count > 0) Then
                'Limpa os DataTables
                Me.m_dtLoc.Clear()
                Me.m_dtTer.Clear()
            End If
        Catch ex As Exception
        End Try

        Try

            BindingSource1.AddNew()
            BindingSource2.AddNew()

            Me.mbAddNewItem = True
            Me.AtivaBotoes(True)

            ' Defaults are written through the controls, so the bindings carry them into the new
            ' rows.
            AtribuiValorPadrao()

            Me.Nome.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroLocais.AddNewItem")
        End Try
    End Sub

    ''' <summary>
    ''' Errors are skipped. Each tab page is selected before its controls are set, and the first tab
    ''' is left selected at the end.
    ''' </summary>
    Private Sub AtribuiValorPadrao()
        On Error Resume Next

        TabControl1.SelectedIndex = 1
        Fonte_ComboBox.SelectedItem = "Courier New"
        TamanhoFonte_TextBox.Text = "8"
        AcionarGaveta_CheckBox.Checked = False
        CaracterSaltoLinha_TextBox.Text = Space(1)

        TabControl1.SelectedIndex = 2
        NomePapel_TextBox.Text = "CUSTOM PAPER SIZE"
        PapelLeft_TextBox.Text = "0"
        PapelTop_TextBox.Text = "0"
        LarguraPapel_TextBox.Text = "314"
        AlturaPapel_TextBox.Text = "9487"

        TabControl1.SelectedIndex = 0
        ' The next free code comes from ProximoCodigo. Copying it to Tag gives the terminal row
        ' the same Id_Local through the Tag binding.
        Codigo.Text = ProximoCodigo(m_Cn, kNomeTabLoc, "Id_Local")
        Codigo.Tag = Codigo.Text

        ' The new terminal row belongs to this computer.
        Id_Terminal_TextBox.Text = gidComputador.ToString
        EnviarRelatorio_CheckBox.Checked = False
        TempoCancelarPedido.Text = "5"
        SaltoFinalRelatorio.Text = "7"
        ' "None" (0): SalvaDataTable reads Id_ReplicarPedido with CInt, which fails on an empty value.
        LocalReplicar_ComboBox.SelectedValue = 0
        ' The code is editable only while adding; Save and Cancel make it read-only again.
        Codigo.ReadOnly = False

        ' Per the lists built in CarregaEstiloeUnidGrafica, index 1 is the bold style and index 3
        ' is Point.
        FontStyle_ComboBox.SelectedIndex = 1
        GraphicsUnit_ComboBox.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' The order matters: field checks, validation, GravaVinculos, committing both sources, then
    ''' the write. Any exception is shown and stops the rest.
    ''' </summary>
    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click
        Try
            ' Runs the Codigo and Nome checks of TextBox_Validating and stops when ValidaCampos
            ' returns False.
            If Not Oper_Diversas.ValidaCampos(AddressOf TextBox_Validating, Codigo, Nome) Then Exit Sub
            ' Validate runs the Validating checks of the focused control before the edits are
            ' committed. Mono's Validate does nothing: moving the focus off the field raises them there.
            ListView1.Focus()
            Me.Validate()
            Oper_Diversas.GravaVinculos(BindingSource1, BindingSource2)
            Me.BindingSource1.EndEdit()
            Me.BindingSource2.EndEdit()
            SalvaDataTable()
            Codigo.ReadOnly = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastroLocais.SaveItem")
        End Try
    End Sub

    ''' <summary>
    ''' Drops pending edits and empties both tables, so no local is left on screen, and returns to
    ''' browse mode. The code box becomes read-only even if a step throws.
    ''' </summary>
    Private Sub CancelaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorCancela.Click
        Try
            Me.BindingSource1.CancelEdit()
            Me.BindingSource2.CancelEdit()
            Me.m_dtLoc.Clear()
            Me.m_dtTer.Clear()
            AtivaBotoes(False)
        Catch ex As Exception

        Finally
            Codigo.ReadOnly = True
        End Try
    End Sub

    ''' <summary>
    ''' Errors are skipped. Only the Locais row is removed here; RemoveCurrent marks it Deleted, and
    ''' SalvaDataTable then skips reading Id_ReplicarPedido from it.
    ''' </summary>
    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        On Error Resume Next

        If Me.BindingSource1.Count > 0 Then
            ' m_dtLoc holds one row, so Position is normally 0.
            Dim Nome As String = m_dtLoc.Rows(Me.BindingSource1.Position).Item("Nome").ToString

            If m_Inicial.MensagemExclusao(Nome) = DialogResult.Yes Then
                Me.BindingSource1.RemoveCurrent()
                SalvaDataTable()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Printers and fonts are reloaded only in browse mode, so a record being edited keeps its
    ''' combo contents. The list of locals is always read again.
    ''' </summary>
    Private Sub RefrescaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorRefresca.Click
        If Not (Me.mbAddNewItem OrElse Me.mbEditItem) Then
            CarregaImpressoras()
            CarregaFontes(Fonte_ComboBox)
        End If
        LerDados()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
        On Error Resume Next

        ' Opens the help file at this form's keyword index; errors are skipped.
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Cadastro_de_Locais)
    End Sub

    Private Sub SairToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' True means edit mode: the panels are on, New is off, and Delete is on only for an existing
    ''' local. Each button also needs its permission. Example: editing with maPermissao {True,
    ''' False, True} turns Save off and Delete on.
    ''' </summary>
    Private Sub AtivaBotoes(ByVal bval As Boolean)
        Panel1.Enabled = bval
        Panel2.Enabled = bval
        Panel3.Enabled = bval

        BindingNavigatorAddNewItem.Enabled = Not bval
        BindingNavigatorDeleteItem.Enabled = Me.mbEditItem AndAlso bval
        BindingNavigatorSaveItem.Enabled = bval
        BindingNavigatorCancela.Enabled = bval

        BindingNavigatorAddNewItem.Enabled = BindingNavigatorAddNewItem.Enabled AndAlso maPermissao(0)
        BindingNavigatorDeleteItem.Enabled = BindingNavigatorDeleteItem.Enabled AndAlso maPermissao(2)
        ' Save is on while adding with add permission or while editing with edit permission; the
        ' delete button saves its deletion itself.
        BindingNavigatorSaveItem.Enabled = (BindingNavigatorSaveItem.Enabled AndAlso maPermissao(0) AndAlso Me.mbAddNewItem) OrElse
                                           (BindingNavigatorSaveItem.Enabled AndAlso maPermissao(1) AndAlso Me.mbEditItem)

        ' The flags are cleared only after the buttons were computed from them.
        If bval = False Then
            Me.mbAddNewItem = bval
            Me.mbEditItem = bval
            Me.ListView1.Focus()
        End If
    End Sub

#Region "ListView1"

    ''' <summary>
    ''' Clears the items and the columns and rebuilds both on every call, in this order: name, code,
    ''' report flag, final skip, cancel time.
    ''' </summary>
    Private Sub CarregaListView1(ByRef dt As DataTable)
        On Error Resume Next
        With Me.ListView1
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .MultiSelect = False
            .GridLines = True
            .Columns.Add(My.Resources.Resources.ALL_TIT_DESCRICAO, 250, HorizontalAlignment.Left) 'Descrição
            .Columns.Add(My.Resources.Resources.ALL_TIT_CODIGO, 64, HorizontalAlignment.Center) 'Código
            .Columns.Add(My.Resources.F14_COL_LISTVIEW_ENVIAR_RELATORIO, 86, HorizontalAlignment.Center) 'Enviar Relatório
            .Columns.Add(My.Resources.F14_COL_LISTVIEW_SALTO_FINAL_REL, 78, HorizontalAlignment.Center) 'Salto Final Rel
            .Columns.Add(My.Resources.F14_COL_LISTVIEW_TEMPO_CANCEL_REL, 78, HorizontalAlignment.Center) 'Tempo Canc. Pedido
            IncluiItemsListView1(dt)

        End With
    End Sub

    ''' <summary>
    ''' Errors are skipped. Builds the list items and the replicate combo's table, whose first row
    ''' is "None" with id 0, which matches the value AtribuiValorPadrao sets.
    ''' </summary>
    Private Sub IncluiItemsListView1(ByVal dt As DataTable)
        On Error Resume Next

        Dim ComboDt As New DataTable
        With ComboDt.Columns
            .AddRange(New DataColumn() {New DataColumn("Id_Local", GetType(Integer)),
                                        New DataColumn("Nome", GetType(String))})
        End With
        Dim row As DataRow = ComboDt.NewRow
        row("Id_Local") = 0
        row("Nome") = "None"
        ComboDt.Rows.InsertAt(row, 0)

        Dim FontList As New Font("Wingdings", 12, FontStyle.Regular)

        Dim cor As Color = Color.Brown
        Dim corT As Color = Color.Black
        Dim corF As Color = SystemColors.Info

        With Me.ListView1
            For Each row1 As DataRow In dt.Rows
                Dim lst As New ListViewItem(row1.Item("Nome").ToString, 0)
                ' Name holds Id_Local as text for ExcluiItemListView's IndexOfKey, and Tag holds
                ' the value that ListView1_Click passes to LerRegistro.
                lst.Name = row1.Item("Id_Local").ToString
                ' Lets the report-flag cell use its own color and font.
                lst.UseItemStyleForSubItems = False
                lst.SubItems.Add(row1.Item("Id_Local").ToString)
                ' The report flag is shown as one of two Wingdings characters: brown when set,
                ' black otherwise, on the Info background color.
                If row1.Item("EnviarRelatorio") Then
                    lst.SubItems.Add(Chr(254), cor, corF, FontList)
                Else
                    lst.SubItems.Add(Chr(168), corT, corF, FontList)
                End If
                lst.SubItems.Add(row1.Item("SaltoFinalRelatorio").ToString)
                lst.SubItems.Add(row1.Item("TempoCancelarPedido").ToString)

                lst.Tag = row1.Item("Id_Local")
                .Items.Add(lst)

                ' A local with id 0 is left out of the combo so it does not repeat the "None" row.
                If CInt(row1.Item("Id_Local")) <> 0 Then
                    ComboDt.Rows.Add(New Object() {CInt(row1.Item("Id_Local")), row1.Item("Nome").ToString})
                End If

            Next row1
        End With

        'LocalReplicar_ComboBox
        LocalReplicar_ComboBox.DataSource = ComboDt
        LocalReplicar_ComboBox.DisplayMember = "Nome"
        LocalReplicar_ComboBox.ValueMember = "Id_Local"

    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click

        If ListView1.SelectedItems.Count > 0 Then
            ' LerRegistro may first ask to save, and it keeps the current record if that save
            ' fails.
            LerRegistro(CInt(ListView1.SelectedItems(0).Tag))
        End If

    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyValue = Keys.Enter Then
            ListView1_Click(sender, New System.EventArgs())
        ElseIf e.KeyValue = Keys.Delete Then
            ' Selects the local through the click path first, then deletes it only with delete
            ' permission.
            ListView1_Click(sender, New System.EventArgs())
            If maPermissao(2) Then BindingNavigatorDeleteItem_Click(sender, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Removes the item whose Name equals Id; an unknown key gives -1 and nothing happens.
    ''' </summary>
    Private Sub ExcluiItemListView(ByVal Id As String)
        On Error Resume Next

        Dim iIdx As Integer
        With Me.ListView1
            iIdx = .Items.IndexOfKey(Id)
            If iIdx > -1 Then
                .Items(iIdx).Remove()
            End If
        End With
    End Sub

    ''' <summary>
    ''' The last sorted column is kept between clicks and passed to SortListView.Sort.
    ''' </summary>
    Private m_SortingColumn As ColumnHeader = Nothing
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

        SortListView.Sort(Me.ListView1, m_SortingColumn, e.Column)

    End Sub

#End Region

    ''' <summary>
    ''' Runs in Load on the connection opened there. For each local it adds a LocalTerminal row for
    ''' this terminal when none exists, so LerRegistro always finds one for locals present at load.
    ''' </summary>
    Private Sub InsereRegistrosLocalTerminal(ByVal cn As OleDbConnection)
        Dim sSQL As String
        Dim dt1 As DataTable
        sSQL = "SELECT Id_Local FROM Locais" &
                " ORDER BY Id_Local"
        dt1 = GetDataTable(cn, sSQL, New Object() {})

        sSQL = "SELECT Id_Local FROM LocalTerminal" &
                " WHERE (Id_Terminal = @Id_Terminal AND Id_Local = @Id_Local)"
        Dim sSQLINS As String = "INSERT INTO LocalTerminal (Id_Terminal, Id_Local)" &
                                    " VALUES (@Id_Terminal, @Id_Local)"
        ' A single command is reused for every local. OleDb parameters are positional, so
        ' @Id_Terminal must be added before @Id_Local, the order both statements use.
        Using cmd As New OleDb.OleDbCommand()
            cmd.Connection = cn
            cmd.Parameters.AddWithValue("@Id_Terminal", gidComputador)
            ' The 0 is only a starting value; each loop pass sets the real Id_Local.
            cmd.Parameters.AddWithValue("@Id_Local", 0)
            For Each row As DataRow In dt1.Rows
                cmd.Parameters("@Id_Local").Value = row.Item("Id_Local")
                If Not RegistroExiste(cmd, sSQL, False) Then
                    ExecutaSQL(cmd, sSQLINS, True)
                End If
            Next row
        End Using

        dt1.Dispose()

    End Sub
End Class
