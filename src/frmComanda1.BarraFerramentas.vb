' Handles the order screen's toolbar and command bar: saving an edited item, deleting one or
' several items, refreshing, sending pending orders, printing the receipt, summarising,
' transferring and closing the account, and switching between insert mode (0) and edit mode (1).
' Clicking an item in Comanda_ListView sets m_Id and m_IdxRow, loads the item into the edit fields
' and enters mode 1. Save and delete act on that selection and usually end by clicking Cancelar,
' which returns to mode 0 and clears the fields. Database steps open m_Cn just before they run and
' close it afterwards. Row indexes into mDtComanda come from FindInPrimaryKeyColumn and stay valid
' only until LerComanda reloads the table.
Option Strict On
Option Explicit On

Imports System.Windows.Forms
Imports Comanda.Oper_Dados
Imports Comanda.Converte
Imports Comanda.Oper_Diversas
Imports Comanda.Comanda
Imports System.Drawing.Drawing2D


Partial Public Class frmComanda1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the command-bar button to the toolbar handler, so both buttons go through the same
    ''' validation and save.
    ''' </summary>
    Private Sub Salva_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Salva_Button.Click
        Salvar_ToolStripButton_Click(Salva_Button, New EventArgs)
    End Sub

    Private Sub Cancela_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancela_Button.Click
        Cancelar_ToolStripButton_Click(Cancela_Button, New EventArgs)
    End Sub

    ''' <summary>
    ''' Nothing is saved unless DadosOK passes. If PermitidoAlterar refuses, the edit is still
    ''' dropped by the Cancelar click below. The table is reloaded while m_Cn is still open.
    ''' </summary>
    Private Sub Salvar_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salvar_ToolStripButton.Click
        If DadosOK() Then
            If PermitidoAlterar() Then
                m_Cn.Open()
                AlteraItemConta(m_Cn, m_Id, mi_IdConta, CodigoProduto_TextBox.Text, _
                                       Quantidade_TextBox.Text, Preco_TextBox.Text, TaxaServico_TextBox.Text, _
                                       mi_IdGarcom, m_Inicial.gidUsuario, Nothing)
                LerComanda(False)
                m_Cn.Close()
            End If
            ' Returns to insert mode whether or not the change was allowed.
            Cancelar_ToolStripButton.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Besides resetting the toolbar and fields, this ends multi-selection, so the next list click
    ''' edits a single item again.
    ''' </summary>
    Private Sub Cancelar_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_ToolStripButton.Click
        ConfiguraBarraFerramentas(0)
        ValoresIniciais()

        mbMultiExclusao = False
        Comanda_ListView.MultiSelect = False
    End Sub

    ''' <summary>
    ''' mbMultiExclusao is set by Comanda_ListView_KeyDown once Ctrl or Shift was held and more than
    ''' one item is selected.
    ''' </summary>
    Private Sub Excluir_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Excluir_ToolStripButton.Click
        If mbMultiExclusao Then
            ExcluiMultiItensdaConta()
        Else
            ExcluiUmItemdaConta()
        End If
    End Sub

    ''' <summary>
    ''' Builds one confirmation message listing every selected item and asks for confirmation. It
    ''' then deletes the items one by one and cancels or clears any orders linked to the deleted
    ''' rows.
    ''' </summary>
    Private Sub ExcluiMultiItensdaConta()
        Const F20_MSG_ITEM As String = "Item "
        Const F20_MSG_QUANTITEM As String = "; quant.: "

        ' These are parallel arrays: position i in each one describes the same selected item. Each
        ' starts with one element.
        Dim iIdItem() As Integer = New Integer() {0}
        Dim iIdxRow() As Integer = New Integer() {0}
        Dim bPedidoEnviado() As Boolean = New Boolean() {False}
        Dim i As Integer
        Dim sMsg As String

        sMsg = My.Resources.F20_MSG_CONF_EXCLUSAO_PROD_SELEC
        i = 0
        For Each objItem As ListViewItem In Comanda_ListView.SelectedItems
            ' Grows all three arrays to upper bound i and keeps earlier entries; for the third
            ' selected item, i = 2 and each array has length 3.
            ReDim Preserve iIdItem(i), iIdxRow(i), bPedidoEnviado(i)
            iIdItem(i) = CInt(objItem.Tag)
            ' The item Id is kept in the ListViewItem Tag. Its row index is stored so
            ' DecideCancelaPedido can read the row after the deletions.
            iIdxRow(i) = FindInPrimaryKeyColumn(mDtComanda, iIdItem(i))
            With mDtComanda.Rows(iIdxRow(i))
                sMsg &= vbNewLine & F20_MSG_ITEM & objItem.SubItems.Item(0).Text & F20_MSG_QUANTITEM & .Item("Quantidade").ToString _
                        & ESP_TRACO_ESP & .Item("Nome").ToString
                ' Impresso marks an item whose order was already sent; any such item changes the
                ' permission check below.
                bPedidoEnviado(i) = CBool(.Item("Impresso"))
            End With
            i += 1
        Next

        ' The default button is No, so pressing Enter does not delete.
        If MessageBox.Show(sMsg, My.Resources.ALL_TIT_EXCLUSAO, MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim bConfirmaExclusao As Boolean = False
            Dim bPedidoEnviadoAnteriormente As Boolean = False
            Dim j As Integer
            ' Reduces the flags to "any item already sent" and stops at the first True; flags
            ' {False, True, False} give True at j = 1.
            For j = 0 To bPedidoEnviado.Length - 1
                If bPedidoEnviadoAnteriormente = False AndAlso bPedidoEnviado(j) = False Then
                    bPedidoEnviadoAnteriormente = False
                Else
                    bPedidoEnviadoAnteriormente = True
                End If
                If bPedidoEnviadoAnteriormente = True Then
                    Exit For
                End If
            Next
            ' After this call, bConfirmaExclusao is passed on to each ExcluiItemConta call and,
            ' negated, to LerComanda.
            If PermitidoExcluir(bConfirmaExclusao, bPedidoEnviadoAnteriormente) Then
                Dim bExclusao As Boolean
                Dim iExcluidos As Integer
                Dim iIdxExcluidos As New System.Collections.Generic.List(Of Integer)

                m_Cn.Open()
                iExcluidos = 0
                i = 0
                ' Each deletion is independent. Only successful ones are counted, and their row
                ' indexes are kept. i advances with every Id so iIdxRow(i) stays paired with it.
                For Each iIdItem_i As Integer In iIdItem
                    bExclusao = ExcluiItemConta(m_Cn, iIdItem_i, _
                                                mi_IdGarcom, m_Inicial.gidUsuario, _
                                                bConfirmaExclusao, Nothing)
                    If bExclusao Then
                        iExcluidos += 1
                        iIdxExcluidos.Add(iIdxRow(i))
                    End If
                    i += 1
                Next
                ' The account flag, order cancellation and status message change only when at
                ' least one item was really deleted.
                If iExcluidos > 0 Then
                    DesmarcaFlagImpressa()
                    DecideCancelaPedido(iIdxExcluidos.ToArray())
                    m_Inicial.MensStatusBar(My.Resources.F20_MSG_EXCLUIDOS_PROD_SELEC)
                End If
                ' The reload comes after DecideCancelaPedido because that method reads mDtComanda
                ' by row indexes collected before the deletions. Reloading first could point them
                ' at other rows.
                LerComanda(Not bConfirmaExclusao)
                ' When the account has no items left, a new movement start is recorded.
                If mDtComanda.Rows.Count = 0 Then
                    AnotaHoraInicioMovimento(True)
                End If
                m_Cn.Close()
            End If
            Cancelar_ToolStripButton.PerformClick()
        Else
            ' On No, leaves multi-delete mode and clears the selection without a full reset.
            mbMultiExclusao = False
            Cancelar_ToolStripButton.Enabled = False
            Excluir_ToolStripButton.Enabled = False
            Comanda_ListView.SelectedItems.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Runs on m_Cn as the caller left it; both callers have it open at this point.
    ''' </summary>
    Private Sub DesmarcaFlagImpressa()
        'Desmarca a flag indicando que há produtos a serem enviados:
        Using comm As New OleDb.OleDbCommand
            comm.Connection = m_Cn
            comm.Parameters.AddWithValue("@Id_Conta", mi_IdConta)
            Dim sSQL As String = "UPDATE Contas SET Impressa = False WHERE Id_Conta = @Id_Conta"
            ExecutaSQL(comm, sSQL, True)
        End Using
    End Sub

    ''' <summary>
    ''' Acts on the row chosen by Comanda_ListView_Click through m_Id and m_IdxRow. The confirmation
    ''' shows quantity and name.
    ''' </summary>
    Private Sub ExcluiUmItemdaConta()
        Dim bPedidoEnviado As Boolean = False

        Dim msg As String = String.Empty
        With mDtComanda.Rows(m_IdxRow)
            msg = My.Resources.F20_MSG_CONF_EXCLUSAO_PROD_CTA & vbNewLine & .Item("Quantidade").ToString _
                  & ESP_TRACO_ESP & .Item("Nome").ToString
            bPedidoEnviado = CBool(.Item("Impresso"))
        End With
        If MessageBox.Show(msg, My.Resources.ALL_TIT_EXCLUSAO, MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim bConfirmaExclusao As Boolean = False
            If PermitidoExcluir(bConfirmaExclusao, bPedidoEnviado) Then
                m_Cn.Open()
                If ExcluiItemConta(m_Cn, m_Id, mi_IdGarcom, m_Inicial.gidUsuario, bConfirmaExclusao, Nothing) Then
                    'Desmarca a flag indicando que há produtos a serem enviados:
                    DesmarcaFlagImpressa()

                    ' Wraps the single index in an array so the same cancellation logic as the
                    ' multi-delete path applies.
                    Dim iIdxRow() As Integer = New Integer() {m_IdxRow}
                    DecideCancelaPedido(iIdxRow)

                    ' The status text is taken from the row before LerComanda reloads the table.
                    ' The price format gives, for example, 1234.5 as "1,234.50", with the current
                    ' culture's separators.
                    With mDtComanda.Rows(m_IdxRow)
                        m_Inicial.MensStatusBar(My.Resources.F20_MSG_EXCLUIDO_PRODUTO & Space(1) & .Item("Quantidade").ToString _
                                                & ESP_TRACO_ESP & .Item("Nome").ToString & ESP_TRACO_ESP & My.Resources.F20_MSG_PRECO _
                                                & Space(1) & msSimboloMoeda & ": " & .Field(Of Decimal)("Preco").ToString("###,###,##0.00"))
                    End With
                    LerComanda(Not bConfirmaExclusao) 'Re-ler a comanda
                    If mDtComanda.Rows.Count = 0 Then 'Ja nao tem items ainda
                        'Marca o inicio de um movimento:
                        AnotaHoraInicioMovimento(True)
                    End If
                End If
                m_Cn.Close()
            End If
            Cancelar_ToolStripButton.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' For each row index, when the item has an order number, elapsed minutes since DataPedido (or
    ''' Data when DataPedido is null) are compared with the location's limit; within the limit a
    ''' cancellation is issued through Relatorios. In every numbered case the order fields are then
    ''' cleared in the database. A row with no number but PedidoPendente set has that flag cleared
    ''' in memory and in the database; other rows are left alone. Needs m_Cn open.
    ''' </summary>
    Private Sub DecideCancelaPedido(ByRef aIdxRow() As Integer)
        Dim bPedidoRemovido As Boolean = False
        For Each iIdxRow As Integer In aIdxRow
            bPedidoRemovido = False
            With mDtComanda.Rows(iIdxRow)
                If .Field(Of Integer)("NumeroPedido") > 0 Then
                    Dim iPrazoCancelarPedido As Integer = LerTempoCancelarPedido(.Field(Of Integer)("Id_Local"))
                    Dim DataHoraPedido As DateTime = .Field(Of DateTime)("Data")
                    If Not IsDBNull(.Item("DataPedido")) Then
                        DataHoraPedido = .Field(Of DateTime)("DataPedido")
                    End If
                    ' DateDiff counts minute boundaries crossed. An order at 10:00 with a
                    ' 15-minute limit issues a cancellation at 10:12 (12 <= 15) but not at 10:20.
                    Dim lTempoDecorrido As Long = DateDiff(DateInterval.Minute, DataHoraPedido, Now)
                    If lTempoDecorrido <= iPrazoCancelarPedido Then
                        Dim rRotinas As New Relatorios
                        rRotinas.CancelamentoPedido(msNomeConta, .Field(Of Integer)("Id_Local"), .Field(Of Double)("Quantidade"), _
                                                    .Field(Of String)("Nome"), .Field(Of Integer)("NumeroPedido"), DataHoraPedido, True)
                        rRotinas = Nothing
                    End If
                    ' The order is detached from the item even when the limit has passed and no
                    ' cancellation was issued.
                    bPedidoRemovido = True
                Else
                    If .Field(Of Boolean)("PedidoPendente") Then
                        'Pode ser um pedido pendente; devido a um erro, por ex:
                        .Item("PedidoPendente") = False
                        bPedidoRemovido = True
                    End If
                End If
                If bPedidoRemovido Then
                    'Remove o pedido da comanda:
                    Dim sSQL As String = "UPDATE Comanda SET NumeroPedido = 0, PedidoPendente = 0, ObservPedido = '' WHERE Id = @Id"
                    ExecutaSQL(m_Cn, sSQL, "@Id", .Item("Id"))
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Starts from miTempoMaxCancPedido. A value read for the location replaces it, but a
    ''' conversion error (for example a null column) keeps the default, and a result of 0 or less
    ''' also falls back to it. Example: stored 0 gives the default, stored 20 gives 20.
    ''' </summary>
    Private Function LerTempoCancelarPedido(ByVal id_local As Integer) As Integer

        LerTempoCancelarPedido = miTempoMaxCancPedido

        Dim rrData As OleDb.OleDbDataReader
        Dim sSQL As String

        sSQL = "SELECT TempoCancelarPedido FROM Locais WHERE Id_Local = @Id_Local"
        ' Reads through m_Cn, which must already be open.
        rrData = GetDataReader(m_Cn, sSQL, "Id_Local", id_local)
        If rrData.Read Then
            Try
                LerTempoCancelarPedido = CInt(rrData.Item(0))
            Catch ex As Exception
                'Qualquer erro... pega o padrao
            End Try
        End If
        rrData.Close()

        If LerTempoCancelarPedido <= 0 Then
            LerTempoCancelarPedido = miTempoMaxCancPedido
        End If

    End Function

    ''' <summary>
    ''' Opens the connection only if it is closed, then reloads the products, account data and items
    ''' and redisplays the account and waiter. The Finally always closes m_Cn, even when it was open
    ''' before the call. Errors are shown, not rethrown.
    ''' </summary>
    Private Sub Refrescar_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Refrescar_ToolStripButton.Click
        Try
            If m_Cn.State <> ConnectionState.Open Then
                m_Cn.Open()
            End If
            CarregaListViewProdutos(Produtos_ListView, MDIParent1.ImageList_Produtos, m_Cn, _
                                    mbListarProdGrupalizado)
            LerDadosConta(1)
            LerComanda(False)
            ApresentaDadosContaeGarcom()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmComanda1.Refrescar")
        Finally
            m_Cn.Close()
        End Try
    End Sub

    Private Sub EnviaPedidos_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviaPedidos_ToolStripButton.Click
        ' Passes origin 0 for a manual send; other callers take the default 1.
        VerificaSeEnviaPedidosPendentes(0)
    End Sub

    ''' <summary>
    ''' Refreshes first so TotalConta_Label is current before it is tested; the summary opens only
    ''' for a positive total.
    ''' </summary>
    Private Sub Resumo_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Resumo_ToolStripButton.Click
        Refrescar_ToolStripButton_Click(Refrescar_ToolStripButton, New EventArgs)
        Application.DoEvents()
        If CToDec(TotalConta_Label.Text) > 0 Then
            ResumoConta(mi_IdConta, msNomeConta)
        End If
    End Sub

    ''' <summary>
    ''' Prints only when the sum is positive; accounts opened from the delivery board get the
    ''' delivery receipt.
    ''' </summary>
    Private Sub Imprimir_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Imprimir_ToolStripButton.Click
        'CUPOM DA CONTA
        If CToDec(SomaConta_Label.Text) > 0 Then
            Select Case mi_Origem
                Case FormOrigem.QuadroDelivery
                    CupomContaDelivery()
                Case Else
                    CupomContaNormal()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' After a successful print, the account data is reread and the close button is set again from
    ''' mbCupomImpresso. Then the board the form was opened from is refreshed.
    ''' </summary>
    Private Sub CupomContaNormal()
        If Oper_Conta.CupomContaNormal(mi_IdConta) = Windows.Forms.DialogResult.OK Then
            LerDadosConta(1)
            AjustarBotaoEncerrarConta()
            'Refresh no form que chamou:
            Select Case mi_Origem
                Case FormOrigem.QuadroDelivery, FormOrigem.QuadroSelCliente
                    frmQuadroClientes.RefrescaContas(False)
                Case FormOrigem.QuadroGarcomCliente
                    frmQuadroGarcomClientes.RefrescaContas(False)
                Case Else
                    frmQuadroContas.RefrescaContas(2)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' After a successful print, the account is reread and the client board is refreshed.
    ''' </summary>
    Private Sub CupomContaDelivery()
        ' If mdTaxaEntrega differs after the call, the totals are recalculated with it.
        Dim TaxaServicoAnterior As Decimal = mdTaxaEntrega
        If Oper_Conta.CupomContaDelivery(mi_IdConta, msNomeConta, mdTaxaEntrega, miNumeroCupom) = Windows.Forms.DialogResult.OK Then
            If TaxaServicoAnterior <> mdTaxaEntrega Then
                'Ajusta a taxa de servico:
                Call CalculaTotaisConta(mDtComanda, SomaConta_Label, TotalServico_Label, TotalConta_Label, mdTaxaEntrega)
            End If
            LerDadosConta(1)
            AjustarBotaoEncerrarConta()
            'Refresh no form que chamou:
            frmQuadroClientes.RefrescaContas(False)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same close rule as ConfiguraBarraFerramentas: permission 7, plus either permission
    ''' 8 or a printed receipt.
    ''' </summary>
    Private Sub AjustarBotaoEncerrarConta()
        EncerrarConta_ToolStripButton.Enabled = maPermissao(7) AndAlso (maPermissao(8) OrElse mbCupomImpresso)
    End Sub

    Private Sub Transferir_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Transferir_ToolStripButton.Click
        ' The form closes before the transfer begins.
        Me.Close()
        TransfereConta(mi_IdConta, msNomeConta, 0)
    End Sub

    ''' <summary>
    ''' Without permission 8, closing needs a printed receipt, either the flag or a nonzero receipt
    ''' number. The account is reread first so a print made elsewhere counts.
    ''' </summary>
    Private Sub EncerrarConta_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncerrarConta_ToolStripButton.Click
        Dim decValor As Decimal = CToDec(TotalConta_Label.Text)
        Dim decTaxaServ As Decimal = CToDec(TotalServico_Label.Text)
        If maPermissao(8) = False Then
            'Se não está permitido imprimir cupom, obrigatoriamente precisa imprimir a conta para encerrá-la
            'Relê para ver se houve impressão:
            LerDadosConta(1)
            If mbCupomImpresso OrElse miNumeroCupom <> 0 Then
            Else
                MessageBox.Show(My.Resources.F20_MSG_SEM_PERMISSAO_ENCERRAR_CONTA, My.Resources.F20_TIT_PERMISSAO_NEGADA, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If
        ' TopMost is turned off so this form does not stay above the closing dialog.
        Me.TopMost = False
        Dim frmEncerrar As frmEncerramentoConta = New frmEncerramentoConta
        With frmEncerrar
            .NomeConta = msNomeConta
            .NumeroCupom = miNumeroCupom
            .Id_Conta = mi_IdConta
            Try
                ' The first item's Id is used; an empty table throws, and 0 is passed instead.
                .Id_Comanda = mDtComanda.Rows(0).Field(Of Integer)("Id")
            Catch ex As Exception
                .Id_Comanda = 0
            End Try
            .Id_Garcom = mi_IdGarcom
            .TotalReceber = decValor
            .TaxaServico = decTaxaServ
            .SimboloMoeda = msSimboloMoeda
            .Origem = mi_Origem
            ' On OK, either closes this form or refreshes it, depending on
            ' mbFecharFormAposEncerrarCta. Otherwise the advance entered in the dialog is kept and
            ' announced.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                If mbFecharFormAposEncerrarCta Then
                    Me.Close()
                Else
                    'Refresh
                    Refrescar_ToolStripButton.PerformClick()
                End If
            Else
                mdAdiantamento = frmEncerrar.ValorAdiantamento
                AlertaAdiantamento()
            End If
        End With
        frmEncerrar.Dispose()
        frmEncerrar = Nothing
    End Sub

    Private Sub Ajuda_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ajuda_ToolStripButton.Click
        'chamar ajuda on line
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Lancamentos_de_Comanda)
    End Sub

    Private Sub Sair_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sair_ToolStripButton.Click, Sair_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' aHabilita is indexed by eBARRA, and any mode other than 0 or 1 leaves every entry False.
    ''' Save, Cancel and Delete follow SALVAR, so they are enabled only in mode 1. Most other
    ''' buttons follow REFRESCAR, so they work only in mode 0.
    ''' </summary>
    Private Sub ConfiguraBarraFerramentas(ByVal iModo As Integer)
        Dim aHabilita(3) As Boolean

        Select Case iModo
            Case 0 'SOMENTE INCLUIR
                aHabilita(eBARRA.SALVAR) = False
                aHabilita(eBARRA.REFRESCAR) = True
                aHabilita(eBARRA.AJUDA) = True
                mbEditFlag = False
                Quantidade_TextBox.TabStop = Not mbSaltarFocoQuantidade
                Comanda_ListView.TabStop = True
                ' In insert mode, Send is enabled only when orders are waiting.
                aHabilita(eBARRA.ENVIAPEDIDOS) = TemPedidosEnviar()
            Case 1 'ALTERAR
                aHabilita(eBARRA.SALVAR) = True
                aHabilita(eBARRA.REFRESCAR) = False
                aHabilita(eBARRA.AJUDA) = True
                mbEditFlag = True
                Quantidade_TextBox.TabStop = True
                Comanda_ListView.TabStop = False
                aHabilita(eBARRA.ENVIAPEDIDOS) = False
        End Select

        ' "Outros" campos:
        TaxaServico_TextBox.TabStop = mbEditarTaxaServico

        'ToolBar:
        Salvar_ToolStripButton.Enabled = aHabilita(eBARRA.SALVAR)
        Cancelar_ToolStripButton.Enabled = aHabilita(eBARRA.SALVAR)
        Excluir_ToolStripButton.Enabled = aHabilita(eBARRA.SALVAR)
        Refrescar_ToolStripButton.Enabled = aHabilita(eBARRA.REFRESCAR)
        EnviaPedidos_ToolStripButton.Enabled = aHabilita(eBARRA.ENVIAPEDIDOS)
        Resumo_ToolStripButton.Enabled = aHabilita(eBARRA.REFRESCAR)
        ' Print, transfer and close also need their permission entries in maPermissao.
        Imprimir_ToolStripButton.Enabled = aHabilita(eBARRA.REFRESCAR) AndAlso maPermissao(6)
        Transferir_ToolStripButton.Enabled = aHabilita(eBARRA.REFRESCAR) AndAlso maPermissao(4)
        EncerrarConta_ToolStripButton.Enabled = aHabilita(eBARRA.REFRESCAR) AndAlso maPermissao(7) AndAlso _
                                                                                (maPermissao(8) OrElse mbCupomImpresso)
        Sair_ToolStripButton.Enabled = aHabilita(eBARRA.REFRESCAR)
        Ajuda_ToolStripButton.Enabled = aHabilita(eBARRA.AJUDA)

        'CommandBar:
        Incluir_Button.Enabled = aHabilita(eBARRA.REFRESCAR)
        Sair_Button.Enabled = aHabilita(eBARRA.REFRESCAR)

        Incluir_Button.Visible = aHabilita(eBARRA.REFRESCAR)
        Sair_Button.Visible = aHabilita(eBARRA.REFRESCAR)
        ModoAlteracao_Label.Visible = aHabilita(eBARRA.SALVAR)
        Salva_Button.Visible = aHabilita(eBARRA.SALVAR)
        Cancela_Button.Visible = aHabilita(eBARRA.SALVAR)

        ' Every mode change hides the keypad panel.
        If Teclado_Panel.Visible Then
            Teclado_Panel.Visible = False
        End If

        ' Applied last so it overrides the mode: accounts from the delivery and client-selection
        ' boards can never be transferred.
        Select Case mi_Origem
            Case FormOrigem.QuadroDelivery, FormOrigem.QuadroSelCliente
                'Não pode transferir
                Transferir_ToolStripButton.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Detaches the search box's TextChanged handler while the fields are cleared, so clearing
    ''' PesquisaProduto_TextBox starts no search, then reattaches it at the end.
    ''' </summary>
    Private Sub ValoresIniciais()
        RemoveEvento(True)

        m_Id = -1
        m_IdxRow = -1
        mbProdutoExiste = False
        CodigoProduto_TextBox.Text = String.Empty
        Quantidade_TextBox.Text = msDefaultQuantidade
        TaxaServico_TextBox.Text = msTaxaServico.ToString
        Preco_TextBox.Text = String.Empty
        PesquisaProduto_TextBox.Text = String.Empty

        Label_Unidade.Text = String.Empty
        HoraInclusao_Label.Text = String.Empty

        'Limpa as dicas toda vez que Reinicializar:
        ToolTip1.SetToolTip(Quantidade_TextBox, My.Resources.F20_TOOLTIP_QUANTIDADE)
        ToolTip1.SetToolTip(HoraInclusao_Label, My.Resources.F20_TOOLTIP_HORA_INCLUSAO)

        If Produtos_ListView.Visible Then
            AtivaPesquisaProduto(False)
        Else
            'Se passou no Leave... tenho que verificar se abandonou sem que tivesse lançado nada; 
            'portanto, deve ficar no campo Codigo do Produto
            CodigoProduto_TextBox.Focus()
        End If

        RemoveEvento(False)
    End Sub

    ''' <summary>
    ''' Errors are ignored. Calls must be paired, True then False, because an AddHandler without a
    ''' preceding RemoveHandler attaches the handler a second time.
    ''' </summary>
    Private Sub RemoveEvento(Optional ByVal bVal As Boolean = True)
        On Error Resume Next
        If bVal Then
            RemoveHandler PesquisaProduto_TextBox.TextChanged, AddressOf PesquisaProduto_TextBox_TextChanged
        Else
            AddHandler PesquisaProduto_TextBox.TextChanged, AddressOf PesquisaProduto_TextBox_TextChanged
        End If
    End Sub

    ''' <summary>
    ''' Works only in single-select mode. It loads the selected row into the edit fields, shows when
    ''' the item was added and enters edit mode. On Error Resume Next skips any failing statement
    ''' and continues with the next.
    ''' </summary>
    Private Sub Comanda_ListView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Comanda_ListView.Click
        On Error Resume Next
        If Comanda_ListView.MultiSelect = False Then
            m_Id = CInt(Comanda_ListView.SelectedItems(0).Tag)
            m_IdxRow = FindInPrimaryKeyColumn(mDtComanda, m_Id)
            Dim d_DataInclusao As Date
            Dim i_NumeroPedido As Integer = 0
            With mDtComanda.Rows(m_IdxRow)
                LerProduto(.Item("Id_Produto").ToString)
                CodigoProduto_TextBox.Text = .Item("Id_Produto").ToString
                Quantidade_TextBox.Text = .Item("Quantidade").ToString
                Preco_TextBox.Text = FormatoMonetario(.Item("Preco"), 2)
                TaxaServico_TextBox.Text = .Item("TaxaServico").ToString
                d_DataInclusao = CDate(.Item("Data"))
                i_NumeroPedido = CInt(.Item("NumeroPedido"))
            End With
            HoraInclusao_Label.Text = d_DataInclusao.ToShortTimeString
            'Dica:
            ToolTip1.SetToolTip(HoraInclusao_Label, String.Format(My.Resources.F20_TOOLTIP_DATA_HORA_INCLUSAO, _
                                                                  d_DataInclusao.ToShortDateString, _
                                                                  d_DataInclusao.ToLongTimeString))
            ' The tooltip shows the order number with five digits, for example 42 as "00042".
            If i_NumeroPedido > 0 Then
                ToolTip1.SetToolTip(Quantidade_TextBox, My.Resources.F20_TOOLTIP_QUANTIDADE_E_PEDIDO & Space(2) & _
                                    i_NumeroPedido.ToString("00000"))
            End If

            ConfiguraBarraFerramentas(1)
            Quantidade_TextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Holding Ctrl or Shift allows multi-selection until KeyUp; with more than one item selected,
    ''' Delete acts on all of them. Enter edits the first selected item as a click would.
    ''' </summary>
    Private Sub Comanda_ListView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Comanda_ListView.KeyDown
        If e.Control OrElse e.Shift Then
            Comanda_ListView.MultiSelect = True
            If Comanda_ListView.SelectedItems.Count > 1 Then
                mbMultiExclusao = True
                Cancelar_ToolStripButton.Enabled = True
                Excluir_ToolStripButton.Enabled = True
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            For Each objItem As ListViewItem In Comanda_ListView.SelectedItems
                Comanda_ListView_Click(Comanda_ListView, New EventArgs)
                Exit For
            Next
        End If
    End Sub

    Private Sub Comanda_ListView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Comanda_ListView.KeyUp
        If e.Control OrElse e.Shift Then
            Comanda_ListView.MultiSelect = False
        End If
    End Sub

    Private Sub Comanda_ListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles Comanda_ListView.ColumnClick
        SortListView.Sort(Comanda_ListView, m_SortingColumn1, e.Column)
    End Sub

    Private Sub Produtos_ListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles Produtos_ListView.ColumnClick
        SortListView.Sort(Produtos_ListView, m_SortingColumn2, e.Column)
    End Sub

    Private Sub CodigoProduto_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodigoProduto_TextBox.Leave
        ZeraTimer()
    End Sub

    Private Sub Diversos_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, ToolStrip1.MouseMove, GroupBox1.MouseMove, Comanda_ListView.MouseMove
        ZeraTimer()
    End Sub

    ''' <summary>
    ''' The timer runs only for forms opened from another form (mi_Origem &gt; 0) with a positive
    ''' time. Seconds become milliseconds (30 gives 30000), and Tag keeps the seconds.
    ''' </summary>
    Private Sub AtivaTimer1(ByVal iTempoFormComandaAberto As Integer)
        If mi_Origem > 0 AndAlso iTempoFormComandaAberto > 0 Then
            With Timer1
                .Enabled = True
                .Interval = iTempoFormComandaAberto * 1000
                .Tag = iTempoFormComandaAberto
                .Start()
            End With
        End If
    End Sub

End Class
