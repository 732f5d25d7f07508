''' <summary>
''' Edits the shared settings row (Id 1) of the Parametros table, and also which computer this
''' station is. On load the form opens m_Cn and fills the computer and model combos. It then loads
''' row 1 into m_DataTable and binds each control to a column through BindingSource1; if the row is
''' missing, it adds a default row and saves it. OK and Apply validate the form, end the edit and
''' hand the table to SalvaDataTable. SalvaDataTable writes the changes back and, if another
''' computer was picked, records that computer and makes sure a Parametros row exists for its Id.
''' m_Cn is opened and closed around each database step, so each method that calls Open expects the
''' connection to be closed on entry.
''' </summary>
Public Class frmConfiguracoes

    ''' <summary>
    ''' Table name given to the generic saver in SalvaDataTable, so the DataTable's changes are
    ''' written back to the same table they were read from.
    ''' </summary>
    Const kNomeTabela As String = "Parametros"
    ''' <summary>
    ''' Key column name. It is the computer combo's value member and also the single primary-key
    ''' column passed to the saver, so both uses rely on the column being called the same in
    ''' Computadores and Parametros.
    ''' </summary>
    Const kCampoPrmKey As String = "Id"

    ''' <summary>
    ''' Opened by AbreConexaoBancoDados during Load and reopened with Open in each save step.
    ''' Opening it while it is already open would throw, which is why every path closes it again.
    ''' </summary>
    Private m_Cn As OleDb.OleDbConnection     'guarda a conexão com o banco de dados

    ''' <summary>
    ''' Holds at most the one Parametros row with Id 1. The bindings, TabPage2_Enter,
    ''' ConfigQuadro_Button_Click and SalvaDataTable all read or write Rows(0) of this same table.
    ''' </summary>
    Private m_DataTable As New DataTable

    Private Sub frmParametros_Load(ByVal sender As System.Object, _
                                   ByVal eventArgs As System.EventArgs) _
                                                            Handles MyBase.Load

        Me.Icon = My.Resources.Configuracao_ico
        ' A maximized form ignores a new location, so the state is set back to Normal before
        ' CentraFormulario positions it over the MDI parent.
        If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal
        CentraFormulario(Me, MDIParent1)
        ' All loading and binding happens only when the connection opens. If it fails, the form
        ' still shows, but its controls are left unbound.
        If AbreConexaoBancoDados(m_Cn, True, Nothing) Then
            Try
                Dim strSQL As String

                strSQL = "SELECT Id, Descricao FROM Computadores ORDER BY Id"
                ' Computers are listed in Id order with Id as the value member, so the
                ' SelectedValue assignment after the If can select the current station by
                ' gidComputador.
                CarregaComboBox(Computadores_ComboBox, _
                                m_Cn, _
                                strSQL, _
                                kCampoPrmKey, _
                                "Descricao", _
                                1, _
                                -1, _
                                FlatStyle.System)

                ' Must run before AssociarDataBinging. The model combos bind SelectedIndex, and a
                ' stored index such as 2 can only be applied once the combo already holds three
                ' items.
                CarregaComboBoxModeloCupom()

                ' Reads only row Id 1. Every column bound in AssociarDataBinging or used through
                ' Rows(0) in ConfigQuadro_Button_Click must appear in this list, or the binding or
                ' the Item lookup fails.
                strSQL = "SELECT Id, AceitarLoginWindows," & _
                                " HoraFechamentoCaixa," & _
                                " QuantDiasManterFatur," & _
                                " QuantDiasManterCmd," & _
                                " QuantDiasManterLancEntrada," & _
                                " ApresNoRelCredCC," & _
                                " ModeloCupom," & _
                                " ModeloPedido," & _
                                " TxServicoSobreConta," & _
                                " TaxaServico," & _
                                " OcultarDigCodGarcom," & _
                                " TempoRefrescarContas," & _
                                " TempoQuadroMesasAberto," & _
                                " TempoFormComandaAberto," & _
                                " TempoAlertaContaSemMov," & _
                                " SimboloMonetario," & _
                                " UsarTecladoVirtual," & _
                                " EditarTaxaServico," & _
                                " ListarProdGrupalizado," & _
                                " ShowMultiplasComandas," & _
                                " TempoMaxCancPedido," & _
                                " TempoEnviarPedido," & _
                                " ContaAnalitica," & _
                                " NomeEmpresaNoCupom," & _
                                " NomeGarcomNoCupom," & _
                                " MensagemCupom," & _
                                " EncerrarCtaSemCupom," & _
                                " DesativarCtaNoEncerramento," & _
                                " RecCredCcEmCaixa," & _
                                " ImpedirLancSemEstoque," & _
                                " AlterarTxServTransf," & _
                                " ApresQuadroContasOA," & _
                                " ApresResumoReceb," & _
                                " MascaraQuantidade," & _
                                " LimiteTrocoNegativo," & _
                                " ExigirSenhaExcluirProd," & _
                                " ExigirSenhaAlterarProd," & _
                                " UsarCodBarraProd," & _
                                " CorQuadroCta," & _
                                " LarguraImagemCta," & _
                                " AlturaImagemCta," & _
                                " ImgCtaFechada," & _
                                " ImgCtaAberta," & _
                                " ImgCtaOperacao," & _
                                " ImgCtaImpressa," & _
                                " ImgCtaImpressa2," & _
                                " ImgCtaAlerta," & _
                                " ImgCtaFechar," & _
                                " LiberarWidthForm," & _
                                " PrintModoVB6," & _
                                " SaltarFocoQuantidade," & _
                                " LimiteDesativarCtas," & _
                                " ShowMsgPedidoNaoEnviado," & _
                                " AlterarNomeCtaDesativada," & _
                                " NomeCtaDesativada," & _
                                " AcumularPedidos," & _
                                " TempoRefrescarComanda" & _
                       " FROM Parametros" & _
                       " WHERE Id = 1"

                '-- carrega os dados no DataTable

                Dim da As New OleDb.OleDbDataAdapter
                da = GetDataAdapter(strSQL, m_Cn)
                ' Fill adds the row to m_DataTable in the Unchanged state, so only later edits
                ' count as changes when saving.
                da.Fill(m_DataTable)
                da.Dispose()

                ' The data source is set before the bindings are added, so each Binding can
                ' resolve its column name against the table's schema.
                BindingSource1.DataSource = m_DataTable
                AssociarDataBinging()

                ' With no row for Id 1, AddNew creates one in which every column except Id is
                ' DBNull. Bound text boxes then show their NullValue, for example 20 for
                ' TempoRefrescarContas and "R$" for SimboloMonetario, and those shown values are
                ' what gets saved.
                If m_DataTable.Rows.Count = 0 Then
                    Dim drvNova As DataRowView = CType(BindingSource1.AddNew(), DataRowView)
                    drvNova.Item(kCampoPrmKey) = 1
                    ' SalvaDataTable calls m_Cn.Open itself, and opening an already open
                    ' connection throws, so the connection is closed first.
                    m_Cn.Close()
                    SalvaDadosTabela()
                End If
                '-- Seleciona a última aba para não dar erro na figura, na primeira vez que é aberto
                Dim i As Integer
                ' Selects every tab from the last down to the first, so each page is shown once
                ' and its bound controls are created before the user interacts with them. The form
                ' ends with the first tab selected.
                For i = TabControl1.TabCount - 1 To 0 Step -1
                    TabControl1.SelectedIndex = i
                Next
            Catch ex As Exception
                ' Any load error stops the remaining steps at that point. The connection is still
                ' closed after the Try block.
                MessageBox.Show(ex.Message, "frmConfiguracoes.Load")
            End Try
            m_Cn.Close()
        End If

        ' This runs outside the connection check, so the current station is selected even after a
        ' failed load. It uses the Id values loaded as the combo's value member.
        Computadores_ComboBox.SelectedValue = gidComputador
        ' The panel is enabled only for the combination of user 1, role 1 and level 0; for any
        ' other combination its settings are read-only.
        Panel6.Enabled = gidUsuario = 1 AndAlso gidPapel = 1 AndAlso gidNivel = 0
    End Sub

    ''' <summary>
    ''' The bound values are set before this point. If a bound value is False, the same as the
    ''' default Checked state, no CheckedChanged fires, so both handlers are called here to sync the
    ''' dependent text boxes' Enabled state.
    ''' </summary>
    Private Sub frmConfiguracoes_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        AlterarNomeCtaDesativada_CheckBox_CheckedChanged(AlterarNomeCtaDesativada_CheckBox, New System.EventArgs)
        DesativarCtaNoEncerramento_CheckBox_CheckedChanged(DesativarCtaNoEncerramento_CheckBox, New System.EventArgs)
    End Sub

    Private Sub frmParametros_FormClosed(ByVal sender As System.Object, _
                                         ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) _
                                                            Handles MyBase.FormClosed

        ' Disposes the form on close, so each opening must create a new instance.
        Me.Dispose()

    End Sub

    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        ' Opens the help file at its keyword index, using the keyword stored in the resources.
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Configuracoes)
    End Sub

    '-------------------------------------------------------------------
    '   ATENÇÃO: ponto de configuração da interface e dados
    '-------------------------------------------------------------------

    Private Sub AssociarDataBinging()
        ' Called once per load. Every binding uses formatting, so values are converted between the
        ' column type and the control property. Adding a second binding to the same property would
        ' throw.
        AceitarLoginWindows.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "AceitarLoginWindows", True))

        HoraFechamentoCaixa.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "HoraFechamentoCaixa", True))

        QuantDiasManterFatur_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "QuantDiasManterFatur", True))

        QuantDiasManterCmd_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "QuantDiasManterCmd", True))

        QuantDiasManterLancEntrada_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "QuantDiasManterLancEntrada", True))

        TxServicoSobreConta_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "TxServicoSobreConta", True))

        ListarProdGrupalizado_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "ListarProdGrupalizado", True))

        UsarTecladoVirtual_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "UsarTecladoVirtual", True))

        ShowMultiplasComandas_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "ShowMultiplasComandas", True))

        EncerrarCtaSemCupom_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "EncerrarCtaSemCupom", True))

        ImpedirLancSemEstoque_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "ImpedirLancSemEstoque", True))

        ApresResumoReceb_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "ApresResumoReceb", True))

        SaltarFocoQuantidade_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "SaltarFocoQuantidade", True))

        EditarTaxaServico_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "EditarTaxaServico", True))


        ShowMsgPedidoNaoEnviado_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "ShowMsgPedidoNaoEnviado", True))


        ApresQuadroContasOA_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "ApresQuadroContasOA", True))

        OcultarDigCodGarcom_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "OcultarDigCodGarcom", True))

        UsarCodBarraProd_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "UsarCodBarraProd", True))
        LiberarLarguraForm_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "LiberarWidthForm", True))

        ' With OnValidation the value reaches the DataTable only when the text box validates. The
        ' last argument, 20, is shown whenever the column is DBNull.
        TempoRefrescarContas_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "TempoRefrescarContas", _
                                        True, _
                                        DataSourceUpdateMode.OnValidation, 20))

        TempoQuadroMesasAberto_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "TempoQuadroMesasAberto", True, _
                                        DataSourceUpdateMode.OnValidation, 20))

        TempoQuadroComandaAberto_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "TempoFormComandaAberto", True, _
                                        DataSourceUpdateMode.OnValidation, 20))

        ' Same pattern as the other time fields, but a DBNull column shows 15.
        TempoAlertaContaSemMov_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "TempoAlertaContaSemMov", True, _
                                        DataSourceUpdateMode.OnValidation, 15))

        ' A DBNull column shows 0 here.
        TempoRefrescarComanda_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "TempoRefrescarComanda", True, _
                                        DataSourceUpdateMode.OnValidation, 0))

        PrintModoVB6_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "PrintModoVB6", True))

        NomeEmpresaNoCupom_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "NomeEmpresaNoCupom", True))


        NomeGarcomNoCupom_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "NomeGarcomNoCupom", True))
        ContaAnalitica_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "ContaAnalitica", True))

        ApresNoRelCredCC_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "ApresNoRelCredCC", True))

        AcumularPedidos_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "AcumularPedidos", True))

        ' No NullValue is given, so a DBNull column shows an empty text box.
        TempoMaxCancPedido_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "TempoMaxCancPedido", True))

        TempoEnviarPedido_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "TempoEnviarPedido", True))

        ' Binds the position, not the text: the column stores 0, 1 or 2, matching the order of the
        ' three resource strings loaded into the combo.
        ModeloCupom_ComboBox.DataBindings.Add( _
                            New Binding("SelectedIndex", _
                                        BindingSource1, _
                                        "ModeloCupom", True))
        ' Stores 0 or 1 for the two fixed descriptions set in CarregaComboBoxModeloCupom.
        ModeloPedido_ComboBox.DataBindings.Add( _
                            New Binding("SelectedIndex", _
                                        BindingSource1, _
                                        "ModeloPedido", True))

        MensagemCupom_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "MensagemCupom", True))

        RecCredCcEmCaixa_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "RecCredCcEmCaixa", True))

        AlterarTxServTransf_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "AlterarTxServTransf", True))

        DesativarCtaNoEncerramento_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "DesativarCtaNoEncerramento", True))

        LimiteDesativarCtas_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "LimiteDesativarCtas", True))

        AlterarNomeCtaDesativada_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "AlterarNomeCtaDesativada", True))

        NomeCtaDesativada_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "NomeCtaDesativada", True))


        ' A DBNull column shows 10, which becomes the stored value once the row is saved.
        TaxaServico_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "TaxaServico", _
                                        True, _
                                        DataSourceUpdateMode.OnValidation, 10))

        ' A DBNull column shows "R$".
        SimboloMonetario_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "SimboloMonetario", _
                                        True, _
                                        DataSourceUpdateMode.OnValidation, "R$"))

        ' The stored value is the mask text itself; a DBNull column shows "###,###,##0".
        MascaraQuantidade_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "MascaraQuantidade", _
                                        True, _
                                        DataSourceUpdateMode.OnValidation, "###,###,##0"))

        ' The format string applies only to display. For example, 1234.5 is shown as 1,234.50
        ' under a culture with a comma group separator and a dot decimal separator, and a DBNull
        ' column shows 0 formatted the same way.
        LimiteTroco_TextBox.DataBindings.Add( _
                            New Binding("Text", _
                                        BindingSource1, _
                                        "LimiteTrocoNegativo", _
                                        True, _
                                        DataSourceUpdateMode.OnValidation, 0, "###,###,##0.00"))

        ExigirSenhaExcluirProd_CheckBox.DataBindings.Add( _
                            New Binding("Checked", _
                                        BindingSource1, _
                                        "ExigirSenhaExcluirProd", True))

        ExigirSenhaAlterarProd_CheckBox.DataBindings.Add( _
                           New Binding("Checked", _
                                       BindingSource1, _
                                       "ExigirSenhaAlterarProd", True))

    End Sub

    ''' <summary>
    ''' Writes m_DataTable back only when it has pending changes, and after a successful write
    ''' refreshes permissions and the parent's parameters. The computer choice is handled afterwards
    ''' and does not depend on whether there were changes.
    ''' </summary>
    Private Sub SalvaDataTable()
        '-------------------------------------------------------------------
        '  ATENÇÃO: ponto de gravação dos dados da interface
        '-------------------------------------------------------------------

        If DataTableHasChanges(m_DataTable, CType(0, DataRowState)) Then
            ' Any exception ends the save here and shows its message. Finally still closes the
            ' connection.
            Try
                ' Expects the connection closed; every caller closes m_Cn before this point.
                m_Cn.Open()

                '-- monta a chave da tabela
                Dim objPrimaryKey(0) As Object
                ' The key array holds the column name "Id" and is passed twice to the saver.
                objPrimaryKey(0) = kCampoPrmKey

                '-- salva no banco de dados o DataTable
                Dim colIdMudaram As Boolean() = Nothing
                ' colIdMudaram starts as Nothing and is passed by reference; the value the saver
                ' leaves in it is discarded on the next line.
                SalvaDados.SalvaDataTable(m_Cn, _
                               m_DataTable, _
                               kNomeTabela, _
                               colIdMudaram, _
                               objPrimaryKey, _
                               objPrimaryKey)

                colIdMudaram = Nothing
                ' Passes 1 and the current gidNivel and gidPapel, so permissions are reread right
                ' after the settings are saved.
                GetPermissao(colIdMudaram, 1, m_Cn, gidNivel, gidPapel)

                ' Uses Id 1, the same row this form edits.
                MDIParent1.LerDadosParametros(1)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmConfiguracoes.SalvaDataTable")
            Finally
                m_Cn.Close()
            End Try
        End If

        ' CInt of a missing selection gives 0. So with gidComputador 3 and nothing selected, the
        ' global becomes 0, and 0 is saved and inserted.
        If gidComputador <> CInt(Computadores_ComboBox.SelectedValue) Then
            gidComputador = CInt(Computadores_ComboBox.SelectedValue)
            SalvaIdComputador(gidComputador)
            ' Runs after gidComputador has been updated, so the Parametros row is created for the
            ' newly chosen Id.
            IncluiIdParametros(gidComputador)
        End If
    End Sub

    ''' <summary>
    ''' Inserts a row keyed by the computer id with backup defaults, only when no row with that Id
    ''' exists. Errors show a message and the connection is closed.
    ''' </summary>
    Private Sub IncluiIdParametros(ByVal Id_Computador As Integer)
        '-------------------------------------------------------------------
        '  Inclui o Id_Computador na tabela Parametros caso não exista.
        '  Serão salvos aqui o Path do Banco de Dados e a Hora do Backup,
        '  valores específicos para cada computador
        '-------------------------------------------------------------------
        Try
            m_Cn.Open()

            Dim strSQL As String

            ' Uses the @Id parameter added below. The same command is then reused for the insert,
            ' so both statements share that parameter.
            strSQL = "SELECT Id FROM Parametros" & _
                    " WHERE Id = @Id"

            '-- monta um command
            Using cmd As New System.Data.OleDb.OleDbCommand
                cmd.Connection = m_Cn
                ' OleDb matches parameters by position. Each statement run on this command has
                ' exactly one parameter, so the single value lines up.
                cmd.Parameters.AddWithValue("@Id", Id_Computador)

                ' RegistroExiste receives the command and the SQL. If a row with this Id already
                ' exists, including Id 1, nothing is inserted, so no duplicate key is created.
                If Not RegistroExiste(cmd, strSQL, 0) Then
                    strSQL = "INSERT INTO Parametros (" & _
                                    "Id, " & _
                                    "AgendaBackup, " & _
                                    "PastaBackup, " & _
                                    "HoraIniBackup, " & _
                                    "HoraFimBackup)" & _
                            " VALUES (" & _
                                    "@Id, '00000000', 'C:\Backup', '12:00:00', '23:00:00')"

                    ' Only the Id comes from the parameter; the backup columns get the literal
                    ' starting values written in the SQL.
                    ExecutaSQL(cmd, strSQL, True)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmConfiguracoes.IncluiIdParametros")
        Finally
            m_Cn.Close()
        End Try
    End Sub

    Private Sub SomenteNumero_KeyPress(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.KeyPressEventArgs) _
           Handles QuantDiasManterCmd_TextBox.KeyPress, _
                   QuantDiasManterFatur_TextBox.KeyPress, _
                   QuantDiasManterLancEntrada_TextBox.KeyPress, _
                   TempoAlertaContaSemMov_TextBox.KeyPress, _
                   TempoRefrescarContas_TextBox.KeyPress, _
                   TempoQuadroMesasAberto_TextBox.KeyPress, _
                   TempoQuadroComandaAberto_TextBox.KeyPress, _
                   TempoMaxCancPedido_TextBox.KeyPress, _
                   TempoEnviarPedido_TextBox.KeyPress

        With e
            ' Passes the typed character to SoNumero, which does the filtering for all nine
            ' numeric text boxes.
            SoNumero(.KeyChar, 0, "")
        End With
    End Sub

    Private Sub QuantDiasManterTextBox_LostFocus(ByVal sender As Object, _
                                                 ByVal e As System.EventArgs) _
        Handles QuantDiasManterCmd_TextBox.LostFocus,
                QuantDiasManterFatur_TextBox.LostFocus,
                QuantDiasManterLancEntrada_TextBox.LostFocus

        '-- validação

        Dim intQuant As Integer = 0

        Try
            ' Text that cannot be converted, such as an empty box or "abc", throws here, and the
            ' Catch turns it into 0.
            intQuant = CType(DirectCast(sender, System.Windows.Forms.TextBox).Text, Integer)
        Catch ex As Exception
            intQuant = 0
        End Try

        ' Raises the minimum to 40. For example, "15" becomes 40, "" becomes 0 and then 40, and
        ' "90" is left unchanged. Only a raised value is written back to the text box.
        If intQuant < 40 Then
            intQuant = 40
            DirectCast(sender, System.Windows.Forms.TextBox).Text = intQuant.ToString
        End If
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                                        Handles OkButton.Click

        ' Saves first and closes even if the save reported an error, because SalvaDadosTabela
        ' catches and shows its own exceptions.
        SalvaDadosTabela()

        Me.Close()
    End Sub

    Private Sub CancelarButton_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) _
                                                 Handles CancelarButton.Click

        ' Discards only edits not yet committed to the current row, then closes without any
        ' database write. Changes already written by Apply remain.
        BindingSource1.CancelEdit()
        Me.Close()
    End Sub

    Private Sub AplicarButton_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                            Handles AplicarButton.Click

        ' Saves without closing, so the form stays open with the saved values.
        SalvaDadosTabela()

    End Sub

    Private Sub SalvaDadosTabela()
        Try
            ' Validate runs the active control's validation, which pushes an OnValidation
            ' binding's pending text into the DataTable before the edit is ended.
            Me.Validate()
            ' EndEdit commits the current row. Without it, the last edits would not count as
            ' changes when SalvaDataTable checks the table.
            BindingSource1.EndEdit()

            SalvaDataTable()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmConfiguracoes.SalvaDadosTabela")
        End Try
    End Sub

    Private Sub AlterarNomeCtaDesativada_CheckBox_CheckedChanged(sender As Object, e As EventArgs) _
        Handles AlterarNomeCtaDesativada_CheckBox.CheckedChanged

        ' Keeps the name field editable only while the option is checked. Shown calls this once to
        ' apply the loaded value.
        NomeCtaDesativada_TextBox.Enabled = AlterarNomeCtaDesativada_CheckBox.Checked
    End Sub

    Private Sub DesativarCtaNoEncerramento_CheckBox_CheckedChanged(sender As Object, e As EventArgs) _
        Handles DesativarCtaNoEncerramento_CheckBox.CheckedChanged

        ' Same rule for the limit field, which follows whether closing an account deactivates it.
        LimiteDesativarCtas_TextBox.Enabled = DesativarCtaNoEncerramento_CheckBox.Checked
    End Sub

#Region "Validação dos Campos Hora"

    '-------------------------------------------------------------------
    '   ATENÇÃO: validações dos campos hora
    '-------------------------------------------------------------------

    Private Sub Hora_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) _
        Handles HoraFechamentoCaixa.Validating

        '-- Pega a hora digitada
        Try
            Dim dHora As DateTime
            ' CDate throws for text that is not a valid time, such as an incomplete mask or
            ' "25:00", which leads to the Catch.
            dHora = CDate(CType(sender, MaskedTextBox).Text)
        Catch ex As Exception
            MessageBox.Show(My.Resources.ALL_MSG_HORA_INCORRETA, _
                            My.Resources.ALL_TIT_HORA)
            ' CancelEdit reverts every pending edit on the current row, not just the hour, and
            ' focus returns to the hour field for correction.
            BindingSource1.CancelEdit()
            CType(sender, MaskedTextBox).Focus()
        End Try
    End Sub

#End Region

    Private Sub CarregaComboBoxModeloCupom()
        '-- carrega o combo o nomes possíveis

        Dim ListaNomes() As String = {My.Resources.F21_CBX_MODELO_CUPOM_1, _
                                      My.Resources.F21_CBX_MODELO_CUPOM_2, _
                                      My.Resources.F21_CBX_MODELO_CUPOM_3}

        ' Binding an array makes each item's text its own string, so the list order defines the
        ' stored index.
        ModeloCupom_ComboBox.DataSource = ListaNomes
        ' Starts at the first item until the SelectedIndex binding applies the stored value.
        ModeloCupom_ComboBox.SelectedIndex = 0

        ' The order-model list is fixed text rather than resources, and its two positions are the
        ' values 0 and 1 stored in ModeloPedido.
        ListaNomes = {"Modelo normal em 40 colunas", "Modelo reduzido em 32 colunas"}
        ModeloPedido_ComboBox.DataSource = ListaNomes
        ModeloPedido_ComboBox.SelectedIndex = 0
    End Sub

    Private Sub TabPage2_Enter(sender As Object, e As EventArgs) Handles TabPage2.Enter
        '-- Alguns dados demoram para serem carregados, então coloca a primeira linha. Este "On Error" permanecerá
        On Error Resume Next
        ' With On Error Resume Next, an empty table (no Rows(0)) or a missing value simply leaves
        ' the button color unchanged.
        AlteraCorBotaoConfigQuadro(m_DataTable.Rows(0).Item("CorQuadroCta").ToString)
    End Sub

    Private Sub AlteraCorBotaoConfigQuadro(srgb As String)
        Try
            ' SeparaRGB splits the stored color text into parts, and the first three are read as
            ' red, green and blue.
            Dim rgb() As String = SeparaRGB(srgb)

            ' A part above 255, a missing part or non-numeric text makes this line throw, and the
            ' empty Catch keeps the current color.
            ConfigQuadro_Button.BackColor = Color.FromArgb(CInt(rgb(0)), CInt(rgb(1)), CInt(rgb(2)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ConfigQuadro_Button_Click(sender As Object, e As EventArgs) Handles ConfigQuadro_Button.Click
        '-- Acessa o frmConfigQuadroCtas

        '-- Este "On Error" permanecerá
        On Error Resume Next
        ' With On Error Resume Next, a failing line is skipped and the next one runs. For example,
        ' CInt of a DBNull width throws, so the dialog keeps its own width and the other values
        ' are still copied.
        With New frmConfigQuadroCtas
            '-- preenche os dados a enviar
            .CorFundoQuadro = m_DataTable.Rows(0).Item("CorQuadroCta").ToString
            .LarguraImagem = CInt(m_DataTable.Rows(0).Item("LarguraImagemCta"))
            .AlturaImagem = CInt(m_DataTable.Rows(0).Item("AlturaImagemCta"))
            .ImagemContaFechada = m_DataTable.Rows(0).Item("ImgCtaFechada").ToString
            .ImagemContaAberta = m_DataTable.Rows(0).Item("ImgCtaAberta").ToString
            .ImagemContaOperacao = m_DataTable.Rows(0).Item("ImgCtaOperacao").ToString
            .ImagemContaImpressa = m_DataTable.Rows(0).Item("ImgCtaImpressa").ToString
            .ImagemContaImpressa2 = m_DataTable.Rows(0).Item("ImgCtaImpressa2").ToString
            .ImagemContaAlerta = m_DataTable.Rows(0).Item("ImgCtaAlerta").ToString
            .ImagemContaFechar = m_DataTable.Rows(0).Item("ImgCtaFechar").ToString
            ' The dialog gets the current color, both image sizes and seven image names, all read
            ' from Rows(0) of m_DataTable.
            .BringToFront()

            '-- acessa o frmConfigQuadroCtas
            If .ShowDialog(Me) = DialogResult.OK Then
                '-- retorna e atualiza os dados no DataTable
                m_DataTable.Rows(0).Item("CorQuadroCta") = .CorFundoQuadro
                ' These assignments write straight into Rows(0), not through BindingSource1. They
                ' change the row's RowState to Modified, so the save triggered next finds changes.
                m_DataTable.Rows(0).Item("LarguraImagemCta") = .LarguraImagem
                m_DataTable.Rows(0).Item("AlturaImagemCta") = .AlturaImagem
                m_DataTable.Rows(0).Item("ImgCtaFechada") = .ImagemContaFechada
                m_DataTable.Rows(0).Item("ImgCtaAberta") = .ImagemContaAberta
                m_DataTable.Rows(0).Item("ImgCtaOperacao") = .ImagemContaOperacao
                m_DataTable.Rows(0).Item("ImgCtaImpressa") = .ImagemContaImpressa
                m_DataTable.Rows(0).Item("ImgCtaImpressa2") = .ImagemContaImpressa2
                m_DataTable.Rows(0).Item("ImgCtaAlerta") = .ImagemContaAlerta
                m_DataTable.Rows(0).Item("ImgCtaFechar") = .ImagemContaFechar

                ' Runs the same path as Apply (validate, end edit, save), so the dialog's values
                ' reach the database immediately.
                AplicarButton.PerformClick()

                '-- recarrega as figuras ao ImageList
                MDIParent1.CarregaImageList(2)
                ' Uses the value returned by the dialog, so the button shows the new color without
                ' rereading the table.
                AlteraCorBotaoConfigQuadro(.CorFundoQuadro)

                ' The status bar message confirms the save only when the dialog returns OK.
                m_Inicial.MensStatusBar(My.Resources.F21_MSG_SALVO_ALTERACAO_QC)
            End If
            ' Disposes the dialog in both cases, because it was created anew for this click.
            .Dispose()
        End With
    End Sub

End Class
