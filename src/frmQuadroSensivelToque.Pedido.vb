' Drives the touch-screen ordering flow for a waiter's table: it builds the title prompt for each
' step, loads the selected product's price and flags, and queues items in ListView1 with those
' flags stored in the sub-item tags. Items can be edited, annotated through an on-screen keyboard
' that types into the focused box, or removed. The whole list is then written to the account in
' one database pass and, when needed, sent as orders. Shared form fields such as lv_item,
' mi_cod_produto and mb_limpar_listview carry state between handlers, and two timers plus a
' settings panel that serialises layout values into the parametros table complete the screen.
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Strings

Partial Public Class frmQuadroSensivelToque
    Inherits Form

#Region "  Titulo_Label  "

    ''' <summary>
    ''' Sets the colour and breadcrumb text for flow step 1 to 6, each step appending one more
    ''' chosen name (waiter, table, category, product). Every call also stops Timer2, so any change
    ''' of step cancels the countdown started after an order is sent.
    ''' </summary>
    Private Sub TituloLabel(ByVal iselect As Integer)
        Select Case iselect
            Case 1
                Titulo_Label.ForeColor = Color.DarkBlue
                Titulo_Label.Text = "Selecione o garçom"
            Case 2
                Titulo_Label.ForeColor = Color.DarkGreen
                Titulo_Label.Text = ms_nome_garcom + " : " + "Selecione a mesa" + ":"
            Case 3 ' grupo
                Titulo_Label.ForeColor = Color.DarkMagenta
                Titulo_Label.Text = ms_nome_garcom + " : " + ms_nome_conta + " : " + "Selecione a categoria" + ":"
            Case 4 ' produto ( botões)
                Titulo_Label.ForeColor = Color.Brown
                Titulo_Label.Text = ms_nome_garcom + " : " + ms_nome_conta + " : " + ms_nome_grupo + " : " + "Selecione o produto" + ":"
            Case 5 ' quantidade
                Titulo_Label.ForeColor = Color.Green
                Titulo_Label.Text = ms_nome_garcom + " : " + ms_nome_conta + " : " + ms_nome_grupo + " : " + ms_nome_produto + Space(3) + " > " + Space(3) + "Adicione o produto selecionado na lista."
            Case 6 ' salva no banco de dados
                Titulo_Label.ForeColor = Color.Black
                Titulo_Label.Text = ms_nome_garcom + " : " + ms_nome_conta + " : " + ms_nome_grupo + " : " + ms_nome_produto + Space(3) + " > " + Space(3) + "Produto adicionado" + "."
        End Select

        DesativaTimer2()

    End Sub

#End Region

#Region " Eventos dos botões "

    ''' <summary>
    ''' Prepares the entry panel for the product in mi_cod_produto. origem 0 also enables and
    ''' focuses the add button; MostraTLPanel passes 1, which leaves that button's state alone.
    ''' </summary>
    Private Sub setTelaIncluirProduto(ByVal origem As Integer)

        ' The waiter and table labels are filled only the first time Panel2 is shown.
        If Not Panel2.Visible Then
            Panel2.Visible = True
            DimensionaPanel1()
            Garcom_Label.Text = ms_nome_garcom
            Mesa_Label.Text = ms_nome_conta
        End If

        ' Refreshes the price, unit and flags before the label is built from them. The quantity is
        ' always reset to 1.
        DadosProduto()
        Produto_Label.Text = ms_nome_produto + " (" + ms_unidade_produto + ") " + ms_SimboloMoeda + " " + FormatoMonetario(md_preco_produto, 2)
        Quantidade_TextBox.Text = "1"

        If origem = 0 Then
            Add_Lista_Button.Enabled = True
            Add_Lista_Button.Focus()
        End If

    End Sub

    Private Sub Add_Lista_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_Lista_Button.Click
        ' A failed stock check stops the add, so nothing reaches the list.
        If Not ExisteEstoque() Then Exit Sub
        AddListView()
    End Sub

    Private Sub Mais_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mais_Button.Click
        ' The text is read as a decimal, so "2.5" becomes 3.5.
        Quantidade_TextBox.Text = (CToDec(Quantidade_TextBox.Text) + 1).ToString
    End Sub

    Private Sub Menos_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menos_Button.Click
        ' Lowers the quantity only while it is above 1. A value such as 1.5 still drops to 0.5.
        Dim qtd As Decimal = CToDec(Quantidade_TextBox.Text)
        If qtd > 1 Then
            Quantidade_TextBox.Text = (qtd - 1).ToString
        End If
    End Sub

    Private Sub Quantidade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Quantidade_TextBox.KeyPress
        ' Keystrokes go through SoNumero with mode 1, then SoUmaDecimal against the text already
        ' typed.
        SoNumero(e.KeyChar, 1, "")
        SoUmaDecimal(e.KeyChar, CType(sender, TextBox).Text)
    End Sub

    ''' <summary>
    ''' Returns True unless both mb_ImpedirLancSemEstoque and mb_ctr_estoque are set. Then the
    ''' available amount is md_estoque minus what QuantidadeProdutoComanda reports for the product.
    ''' Example: stock 10, already ordered 7, gives 3; typing 4 shows the "insufficient" message and
    ''' returns False, and a result of 0 or less shows the "no balance" message.
    ''' </summary>
    Private Function ExisteEstoque() As Boolean
        ExisteEstoque = True
        If mb_ImpedirLancSemEstoque Then
            If mb_ctr_estoque Then
                Dim qtd As Double = md_estoque
                ' A connection or query error is swallowed, so qtd stays at the raw stock value
                ' and the check continues with it.
                Try
                    OpenConection(m_cn)
                    qtd = qtd - QuantidadeProdutoComanda(m_cn, mi_cod_produto)
                Catch ex As Exception
                Finally
                    m_cn.Close()
                End Try

                If qtd <= 0 Then
                    MessageBox.Show(My.Resources.F20_MSG_SEM_SALDO_ESTOQUE + Space(1) + qtd.ToString, My.Resources.F20_TIT_SEM_SALDO_ESTOQUE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ExisteEstoque = False
                ElseIf CToDec(Quantidade_TextBox.Text) > qtd Then
                    MessageBox.Show(My.Resources.F20_MSG_SALDO_ESTOQUE_INSUF + Space(1) + qtd.ToString, My.Resources.F20_TIT_SEM_SALDO_ESTOQUE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ExisteEstoque = False
                End If
            End If
        End If
    End Function

    Private Sub DadosProduto()

        ' The static values keep the last group's table between calls, so m_ds_prod is only
        ' indexed again when mi_cod_grupo changes. The first call always loads because -1 never
        ' matches.
        Static DtRgGrupo As Integer = -1
        Static tbProduto As DataTable
        Dim Drs() As DataRow

        Try

            If mi_cod_grupo <> DtRgGrupo Then
                ' m_ds_prod holds one table per group, named by the group code as text.
                tbProduto = m_ds_prod.Tables(mi_cod_grupo.ToString)
                DtRgGrupo = mi_cod_grupo
            End If

            If tbProduto.Rows.Count > 0 Then
                ' Column positions 2 to 8 are read as price, unit, send flag, note flag,
                ' stock-control flag, stock and service-fee flag. If the id is missing, Drs(0)
                ' throws and the empty Catch leaves every field with the previous product's
                ' values.
                Drs = tbProduto.Select("id_produto = " & mi_cod_produto)
                md_preco_produto = CDec(Drs(0).Item(2))
                ms_unidade_produto = Drs(0).Item(3).ToString
                mb_enviarpedido = CBool(Drs(0).Item(4))
                mb_obspedido = CBool(Drs(0).Item(5))
                mb_ctr_estoque = CBool(Drs(0).Item(6))
                md_estoque = CDbl(Drs(0).Item(7))
                mb_seincidetxserv = CBool(Drs(0).Item(8))
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub AddListView()
        ' The sub-item tags are the storage that AtivaBotaoObs and ComandarProdutos read back.
        ' Sub-item 1 carries the send flag, 2 the note flag and 3 the service-fee flag, and the
        ' item Tag holds the product code. Sub-item 3's text is the note.
        Dim Item As New ListViewItem(ms_nome_produto)
        Item.SubItems.Add(Quantidade_TextBox.Text).Tag = mb_enviarpedido ' idx 1
        Item.SubItems.Add(FormatoMonetario(md_preco_produto, 2)).Tag = mb_obspedido ' idx 2
        Item.SubItems.Add("").Tag = mb_seincidetxserv ' idx 3
        Item.Tag = mi_cod_produto
        ListView1.Items.Add(Item)
        ' Moves the title two steps on. For example, mi_flow_selec 4 shows step 6, "Produto
        ' adicionado".
        TituloLabel(mi_flow_selec + 2)
        ' Disabled until setTelaIncluirProduto(0) runs again for another product pick.
        Add_Lista_Button.Enabled = False

        ConfigBotaoComandar(True)

        CorBotaoAddLista()
    End Sub

    Private Sub CorBotaoAddLista()
        ' Marks every product button whose Tag equals a listed item's Tag by setting
        ' AccessibleName to "1" and the text red. Equals on boxed values matches only when both
        ' tags hold the same type and value. Every control in FlowLayoutPanel4 must be a Button
        ' with a Tag set, or the cast or call fails.
        For Each Item As ListViewItem In ListView1.Items
            For Each btn As Button In FlowLayoutPanel4.Controls
                If btn.Tag.Equals(Item.Tag) Then
                    btn.AccessibleName = "1" ' está na lista de comanda
                    btn.ForeColor = Color.Red
                End If
            Next
        Next
    End Sub

#End Region

#Region " Listview "

    ''' <summary>
    ''' Clear removes the columns as well, so this can be re-run. The four columns line up with
    ''' sub-item indexes 0 to 3; "obs" shows the note text.
    ''' </summary>
    Private Sub ConfigListView()
        With ListView1
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .GridLines = True
            .Scrollable = True
            .HideSelection = False
            .AllowDrop = False

            .Columns.Add(My.Resources.F27_TIT_PRODUTO.Trim, 305, HorizontalAlignment.Left)
            .Columns.Add(My.Resources.ALL_TIT_QUANTIDADE.Trim, 100, HorizontalAlignment.Right)
            .Columns.Add(FirstCharToUpper(My.Resources.F20_MSG_PRECO.Trim), 130, HorizontalAlignment.Right)
            .Columns.Add("obs", 350, HorizontalAlignment.Left)
        End With
    End Sub

    Private Sub ListViewClear()
        ' Clears the flag that ComandarProdutos sets after each send.
        mb_limpar_listview = False
        ListView1.Items.Clear()
        ListView1.ForeColor = Color.Black
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click

        ' Opens the edit panel for the selected row. lv_item keeps that row for the save, delete
        ' and note handlers that follow.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub

        MostraTLPanel(True)

        lv_item = ListView1.SelectedItems.Item(0)
        Produto_Label.Text = lv_item.SubItems(0).Text
        Quantidade_TextBox.Text = lv_item.SubItems(1).Text
        AtivaBotaoObs(lv_item)

        ConfigBotaoComandar(False)

        TituloLabel(mi_flow_selec)

    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        ' Enter on the list acts like a click, so the edit panel can be opened without touching
        ' the list.
        If e.KeyValue = Keys.Enter Then ListView1_Click(sender, New System.EventArgs)
    End Sub

    Private Sub AtivaBotaoObs(ByRef item As ListViewItem)
        ' The note button is enabled only when the product is sent as an order and also accepts a
        ' note, both read from the tags set in AddListView.
        Dim seEnviar As Boolean = CBool(item.SubItems(1).Tag)
        Dim seObs As Boolean = CBool(item.SubItems(2).Tag)
        Obs_Button.Enabled = seEnviar AndAlso seObs
    End Sub

    Private Sub Salvar_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Salvar_Button.Click
        ' The quantity must be copied before MostraTLPanel(False), because that path calls
        ' setTelaIncluirProduto, which resets the box to "1".
        lv_item.SubItems(1).Text = Quantidade_TextBox.Text
        MostraTLPanel(False)
        SalvaObsPedido()
    End Sub

    Private Sub SalvaObsPedido()
        ' The note is copied only while its box is shown; otherwise the existing note is kept.
        If Obs_TextBox.Visible Then lv_item.SubItems(3).Text = Obs_TextBox.Text.Trim
        MostraObsText(False)
    End Sub

    Private Sub Excluir_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Excluir_Button.Click
        ' lv_item still refers to the removed row afterwards, and its Tag is what
        ' AjustaBotaoItemExcluido uses to find the matching button.
        lv_item.Remove()
        MostraTLPanel(False)
        ' When the list becomes empty, the title goes back a step. From flow 4 it shows step 5;
        ' otherwise it shows the current step.
        If ListView1.Items.Count = 0 Then
            If mi_flow_selec = 4 Then
                TituloLabel(mi_flow_selec + 1)
            Else
                TituloLabel(mi_flow_selec)
            End If
        End If
        AjustaBotaoItemExcluido(lv_item)
    End Sub

    Private Sub AjustaBotaoItemExcluido(ByRef item As ListViewItem)
        ' Resets the "in list" mark on the matching product button, then lets AtribuiCorBotoes
        ' repaint the colours.
        For Each btn As Button In FlowLayoutPanel4.Controls
            If btn.Tag.Equals(item.Tag) Then
                btn.AccessibleName = "0"
            End If
        Next
        AtribuiCorBotoes()
    End Sub

    Private Sub Obs_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obs_Button.Click
        MostraObsText(True)
        ' Loads the existing note so it can be edited. The caret is placed at the start so
        ' on-screen keys insert there.
        Obs_TextBox.Text = lv_item.SubItems(3).Text
        Obs_TextBox.Focus()
        Obs_TextBox.SelectionStart = 0
        Obs_TextBox.SelectionLength = 0
        ToolTip1.SetToolTip(Obs_TextBox, "observação no pedido: " + lv_item.SubItems(0).Text)

    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        ' Hides both panels without writing anything back, so edits to quantity or note are
        ' dropped.
        MostraTLPanel(False)
        MostraObsText(False)
    End Sub

    ''' <summary>
    ''' While a note is being typed, the note and delete buttons are disabled, and the keyboard
    ''' replaces the send button, which shares the area.
    ''' </summary>
    Private Sub MostraObsText(ByVal bval As Boolean)
        Obs_Label.Visible = bval
        Obs_TextBox.Visible = bval
        Obs_Button.Enabled = Not bval
        Excluir_Button.Enabled = Not bval
        MostraTecladoVirtual(bval)
    End Sub

    Private Sub ConfigBotaoComandar(ByVal bval As Boolean)
        ' Sending is possible only when bval is True and the list has at least one item.
        Comandar_Button.Enabled = bval AndAlso ListView1.Items.Count > 0
        If Comandar_Button.Enabled Then Comandar_Button.Focus()
    End Sub

    ''' <summary>
    ''' Swaps between the row editor (True) and product selection (False). Hiding the editor also
    ''' reloads the entry panel for the current product.
    ''' </summary>
    Private Sub MostraTLPanel(ByVal bval As Boolean)
        TableLayoutPanel1.Visible = bval
        Add_Lista_Button.Visible = Not bval
        FlowLayoutPanel4.Enabled = Not bval
        Titulo_Label.Enabled = Not bval

        ConfigBotaoComandar(Not bval)
        If Not bval Then setTelaIncluirProduto(1)

    End Sub

    Private Sub Comandar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comandar_Button.Click
        ComandarProdutos()
        AtivaTimer2()
    End Sub

    Private Sub ComandarProdutos()
        ' The whole list is written over one connection opened here, and the button is disabled
        ' first so a second click cannot resend it.
        If AbreConexaoBancoDados(m_cn, True, Nothing) Then
            Comandar_Button.Enabled = False
            Dim codproduto As Integer = 0
            Dim pqtd, pvlr As Decimal
            Dim enviarpedido As Boolean = False
            Dim obspedido As String = ""
            Dim TeveEnvioPedido As Boolean = False
            Dim Salvou As Boolean = False
            Dim seincidetxserv As Boolean = False
            Dim txserv As Single = 0
            Try
                ' Each row is parsed back from its display text and tags. The price text made by
                ' FormatoMonetario is converted with CDec, so both use the current culture. The
                ' service fee applies only to rows flagged for it; other rows get 0.
                For Each item As ListViewItem In ListView1.Items
                    codproduto = CInt(item.Tag)
                    pqtd = CDec(item.SubItems(1).Text)
                    pvlr = CDec(item.SubItems(2).Text)
                    enviarpedido = CBool(item.SubItems(1).Tag)
                    obspedido = item.SubItems(3).Text
                    seincidetxserv = CBool(item.SubItems(3).Tag)
                    txserv = 0
                    If seincidetxserv Then txserv = mg_taxaservico
                    ' Salvou is overwritten on each pass, so the check after the loop reflects the
                    ' last row. With an empty list it stays False and no message appears.
                    Salvou = IncluiProdutoConta(m_cn, mi_cod_conta, codproduto.ToString, pqtd.ToString, pvlr.ToString, txserv.ToString, enviarpedido, obspedido, mi_cod_garcom, m_Inicial.gidUsuario)
                    ' Set if any row in the list needs to be sent as an order.
                    TeveEnvioPedido = TeveEnvioPedido Or enviarpedido
                Next
                If Salvou Then
                    ListView1.ForeColor = Color.DarkGreen
                    Produto_Label.Text = ""
                    MensagemTimer("Salvo os produtos da lista.", "Comanda", 2000)
                    ' Orders are sent once for the whole account after all rows are saved.
                    If TeveEnvioPedido Then EnviaPedidos()
                    ListView1.ForeColor = Color.Gray
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmSensivelToque.ComandarProdutos")
            Finally
                m_cn.Close()
                ' Always flagged, even on error, so the list can be cleared later through
                ' ListViewClear.
                mb_limpar_listview = True
            End Try
        End If
    End Sub

    Private Sub EnviaPedidos()
        Dim rel As New Relatorios
        ' Sends for the current account and waiter, then reports in the main form's status bar.
        rel.EnviaPedidoProdutos(mi_cod_conta, ms_nome_conta, mi_cod_garcom, ms_nome_garcom, mb_ShowMsgPedidoNaoEnviado, 1)
        rel = Nothing
        m_Inicial.MensStatusBar(Space(1) + My.Resources.F20_MSG_PEDIDOS_ENVIADOS)
    End Sub

    Private Sub MensagemTimer(ByVal msg As String, ByVal titulo As String, ByVal tempo As Integer)
        Dim msgb As New MsgBoxTimer
        ' OpcaoEsc is set before the box is shown. tempo is passed in milliseconds; 2000 is used
        ' for the save notice.
        msgb.OpcaoEsc = True
        msgb.MsgBox(msg, titulo, tempo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region "  Config Teclado Virtual  "

    Private Sub ConfiguraTecladoVirtual()

        ' The digit, letter and punctuation labels share one handler, which reads the character
        ' code from each label's Tag.
        AddHandler Label_0.Click, AddressOf Label_Click
        AddHandler Label_1.Click, AddressOf Label_Click
        AddHandler Label_2.Click, AddressOf Label_Click
        AddHandler Label_3.Click, AddressOf Label_Click
        AddHandler Label_4.Click, AddressOf Label_Click
        AddHandler Label_5.Click, AddressOf Label_Click
        AddHandler Label_6.Click, AddressOf Label_Click
        AddHandler Label_7.Click, AddressOf Label_Click
        AddHandler Label_8.Click, AddressOf Label_Click
        AddHandler Label_9.Click, AddressOf Label_Click

        AddHandler Label_A.Click, AddressOf Label_Click
        AddHandler Label_B.Click, AddressOf Label_Click
        AddHandler Label_C.Click, AddressOf Label_Click
        AddHandler Label_D.Click, AddressOf Label_Click
        AddHandler Label_E.Click, AddressOf Label_Click
        AddHandler Label_F.Click, AddressOf Label_Click
        AddHandler Label_G.Click, AddressOf Label_Click
        AddHandler Label_H.Click, AddressOf Label_Click
        AddHandler Label_I.Click, AddressOf Label_Click
        AddHandler Label_J.Click, AddressOf Label_Click
        AddHandler Label_K.Click, AddressOf Label_Click
        AddHandler Label_L.Click, AddressOf Label_Click
        AddHandler Label_M.Click, AddressOf Label_Click
        AddHandler Label_N.Click, AddressOf Label_Click
        AddHandler Label_O.Click, AddressOf Label_Click
        AddHandler Label_P.Click, AddressOf Label_Click
        AddHandler Label_Q.Click, AddressOf Label_Click
        AddHandler Label_R.Click, AddressOf Label_Click
        AddHandler Label_S.Click, AddressOf Label_Click
        AddHandler Label_T.Click, AddressOf Label_Click
        AddHandler Label_U.Click, AddressOf Label_Click
        AddHandler Label_V.Click, AddressOf Label_Click
        AddHandler Label_W.Click, AddressOf Label_Click
        AddHandler Label_X.Click, AddressOf Label_Click
        AddHandler Label_Y.Click, AddressOf Label_Click
        AddHandler Label_Z.Click, AddressOf Label_Click

        AddHandler Virgula.Click, AddressOf Label_Click
        AddHandler Ponto.Click, AddressOf Label_Click

        Teclado_Panel.Location = New Drawing.Point(3, 413)

        ' Calls the case toggle once so each letter label's text and tag match mb_caixa_alta from
        ' the start.
        CaixaAlta_Click(Label_0, New System.EventArgs)


    End Sub

    Private Sub Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cod As Integer = CInt(CType(sender, Label).Tag)
        Dim Char1 As Char = Chr(cod)
        ' The character is wrapped in braces so SendKeys types symbols such as + or % literally
        ' instead of treating them as modifiers. Keys go to the focused control, here Obs_TextBox.
        Dim CarEsc As String = "{" + Char1.ToString + "}"
        SendKeys.Send(CarEsc)
    End Sub

    Private Sub Label_Ç_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_Ç.Click
        SendKeys.Send("{" + IIf(mb_caixa_alta, "Ç", "ç").ToString + "}")
    End Sub

    Private Sub Espaco_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Espaco.Click
        SendKeys.Send(" ")
    End Sub

    Private Sub BackSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackSpace.Click
        SendKeys.Send("{BackSpace}")
    End Sub

    Private Sub Enter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Enter_.Click
        SendKeys.Send("{Enter}")
    End Sub

    Private Sub CaixaAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaixaAlta.Click
        ' Flips the case, then updates the Ç key and every label in Teclado_Panel.
        mb_caixa_alta = Not mb_caixa_alta

        Label_Ç.Text = IIf(mb_caixa_alta, "Ç", "ç").ToString
        Label_Ç.Tag = IIf(mb_caixa_alta, 128, 135)

        Dim ivlr As Integer
        For Each ctrl As Label In Teclado_Panel.Controls
            ivlr = CInt(ctrl.Tag)
            ' Only tags in the ASCII letter ranges are shifted by 32, so both text and tag stay in
            ' step. For example, 97 becomes 65 when upper case is on, and Chr shows "A".
            If (ivlr >= 65 And ivlr <= 90) Or (ivlr >= 97 And ivlr <= 122) Then
                If mb_caixa_alta Then
                    ivlr -= 32
                Else
                    ivlr += 32
                End If
                ctrl.Tag = ivlr
                ctrl.Text = Chr(ivlr)
            End If
        Next

    End Sub

    Private Sub MostraTecladoVirtual(ByVal bval As Boolean)
        ' The keyboard and the send button share space, so showing one hides the other.
        Teclado_Panel.Visible = bval
        Comandar_Button.Visible = Not bval
    End Sub

#End Region

#Region "  Timer1  "

    Private Sub AtivaTimer1()
        Dim itempo As Integer
        With Timer1
            ' Timer1.Tag holds seconds. A value of 30 gives an interval of 30000 ms, and 0 or less
            ' leaves the timer off.
            itempo = CInt(.Tag)
            If itempo > 0 Then
                .Enabled = True
                .Interval = itempo * 1000
                .Start()
            End If
        End With
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick calls ResfrescaContas.
        ResfrescaContas()
    End Sub

    Private Sub DesativaTimer1()
        With Timer1
            If .Enabled Then
                .Stop()
                .Enabled = False
            End If
        End With
    End Sub


#End Region

#Region "  Timer2  "

    Private Sub AtivaTimer2()
        Dim itempo As Integer
        With Timer2
            ' Same seconds-to-milliseconds rule as Timer1. Started after a send, and stopped by
            ' the next TituloLabel call.
            itempo = CInt(.Tag)
            If itempo > 0 Then
                .Enabled = True
                .Interval = itempo * 1000
                .Start()
            End If
        End With
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' When the interval passes without a step change, the screen goes back to setGarcons.
        setGarcons()
    End Sub

    ''' <summary>
    ''' Restarts the countdown from the full interval, but only if the timer is already running.
    ''' </summary>
    Private Sub ZeraTimer2()
        With Timer2
            If .Enabled Then
                .Stop()
                .Start()
            End If
        End With
    End Sub
    Private Sub DesativaTimer2()
        With Timer2
            If .Enabled Then
                .Stop()
                .Enabled = False
            End If
        End With
    End Sub

#End Region

#Region " Eventos painel Configuração "

    Private Sub AtribuiEventos()
        ' All layout boxes in the settings panel use mode 0 of SoNumero.
        AddHandler w_bt_1.KeyPress, AddressOf TextBox_KeyPress
        AddHandler h_bt_1.KeyPress, AddressOf TextBox_KeyPress
        AddHandler f_bt_1.KeyPress, AddressOf TextBox_KeyPress

        AddHandler w_bt_2.KeyPress, AddressOf TextBox_KeyPress
        AddHandler h_bt_2.KeyPress, AddressOf TextBox_KeyPress
        AddHandler f_bt_2.KeyPress, AddressOf TextBox_KeyPress

        AddHandler ini_bt_2.KeyPress, AddressOf TextBox_KeyPress
        AddHandler fim_bt_2.KeyPress, AddressOf TextBox_KeyPress

        AddHandler w_bt_3.KeyPress, AddressOf TextBox_KeyPress
        AddHandler h_bt_3.KeyPress, AddressOf TextBox_KeyPress
        AddHandler f_bt_3.KeyPress, AddressOf TextBox_KeyPress

        AddHandler w_bt_4.KeyPress, AddressOf TextBox_KeyPress
        AddHandler h_bt_4.KeyPress, AddressOf TextBox_KeyPress
        AddHandler f_bt_4.KeyPress, AddressOf TextBox_KeyPress

        AddHandler w_img_4.KeyPress, AddressOf TextBox_KeyPress
        AddHandler h_img_4.KeyPress, AddressOf TextBox_KeyPress

    End Sub

    Private Sub Config_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Config_Button.Click
        ' Toggles the settings box, brings it to the front and centres it only when it becomes
        ' visible.
        GroupBox1.Visible = Not GroupBox1.Visible
        GroupBox1.BringToFront()
        If GroupBox1.Visible Then CentraGroupBox()
    End Sub

    Private Sub CentraGroupBox()
        ' Integer division keeps the position whole. A 1024-wide form and a 400-wide box give x =
        ' 312.
        GroupBox1.Location = New Point((Me.Width \ 2) - (GroupBox1.Width \ 2), (Me.Height \ 2) - (GroupBox1.Height \ 2))
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        SoNumero(e.KeyChar, 0, "")
    End Sub

    Private Sub Cancelar_Config_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancelar_Config.Click
        ' Reloads the boxes from the stored values, which discards unsaved edits.
        AtribuiVlrsTextBox()
        GroupBox1.Visible = False
    End Sub

    Private Sub Aplicar_Config_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Aplicar_Config.Click
        SalvaConfig()
        ReConfiguraTudo()
        ' Reuses the cancel path to reload the boxes from the values just applied and hide the
        ' panel.
        Cancelar_Config.PerformClick()
    End Sub

    Private Sub SalvaConfig()
        ' A single row, id 1, holds the screen configuration as one text value.
        Dim sql As String = "Update parametros Set ConfigTelaSenToque = '{0}' Where id = 1"
        Dim txt As String = ConverteToTexto()
        sql = String.Format(sql, txt)
        OpenConection(m_cn)
        ExecutaSQL(m_cn, sql)
        m_cn.Close()
    End Sub

    Private Sub ReConfiguraTudo()
        ' garçons
        getGarcons()
        ' contas
        getContas()
        ' grupos
        getGrupos(1)
        ' update controles ( botões )
        getConfigBtnImgProdutos()
    End Sub

    ''' <summary>
    ''' Builds four groups separated by ":", each with fields separated by ";", followed by "1" or
    ''' "0" for the ImpedirRetorno check box. Groups 1 and 3 have three numbers, and groups 2 and 4
    ''' have five.
    ''' </summary>
    Private Function ConverteToTexto() As String
        Dim sTexto As String = ""
        Dim agbx, agby, agfs, agx, agy As Integer

        GetDadosConfig(1, agbx, agby, agfs)
        sTexto &= agbx.ToString & ";" & agby.ToString & ";" & agfs.ToString & ":"
        GetDadosConfig(2, agbx, agby, agfs, agx, agy)
        sTexto &= agbx.ToString & ";" & agby.ToString & ";" & agfs.ToString & ";" & agx.ToString & ";" & agy.ToString & ":"
        GetDadosConfig(3, agbx, agby, agfs)
        sTexto &= agbx.ToString & ";" & agby.ToString & ";" & agfs.ToString & ":"
        ' The product-button fields are passed for group 4 and then written out, so the string
        ' holds whatever GetDadosConfig left in those fields.
        GetDadosConfig(4, w_btn_prod, h_btn_prod, font_size_btn_prod, w_img_prod, h_img_prod)
        sTexto &= w_btn_prod.ToString & ";" & h_btn_prod.ToString & ";" & font_size_btn_prod.ToString & ";" & w_img_prod.ToString & ";" & h_img_prod.ToString & ":"

        sTexto &= IIf(ImpedirRetorno_CheckBox.Checked, "1", "0").ToString

        Return sTexto
    End Function

#End Region

End Class
