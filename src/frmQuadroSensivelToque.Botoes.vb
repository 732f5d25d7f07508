' Drives a touch-screen ordering board in four steps: waiters, then accounts, then product groups,
' then products. Each step fills its own FlowLayoutPanel with buttons that carry a record id in
' Tag, and every button sends its click to Button_Click. Button_Click reads mi_flow_selec to know
' which step the click belongs to, stores the chosen id and name, and calls the setX method that
' shows the next panel. Products for every group are loaded once at form load into m_ds_prod, so
' moving between groups reads no more data. Buttons are disposed together with their fonts each
' time a panel is rebuilt.
Option Strict On
Option Explicit On
Imports System.Data.OleDb

Partial Public Class frmQuadroSensivelToque
    Inherits System.Windows.Forms.Form

    Private m_ds_prod As New DataSet
    ''' <summary>
    ''' Current step of the board: 1 waiters, 2 accounts, 3 groups, 4 products. Button_Click reads
    ''' it to tell what a clicked id means.
    ''' </summary>
    Private mi_flow_selec As Integer = 1
    Private mi_cod_garcom As Integer = 0, mi_cod_conta As Integer = 0, mi_cod_grupo As Integer = 0, mi_cod_produto As Integer = 0
    Private ms_nome_garcom As String = "", ms_nome_conta As String = "", ms_nome_grupo As String = "", ms_nome_produto As String = ""
    Private md_quant_produto As Decimal = 0, md_preco_produto As Decimal = 0
    Private mg_taxaservico As Single = 0
    Private mb_enviarpedido As Boolean = False, mb_obspedido As Boolean = False
    Private mb_ctr_estoque As Boolean = False, md_estoque As Double = 0, mb_seincidetxserv As Boolean = False
    Private ms_SimboloMoeda As String = "R$"
    Private mb_ShowMsgPedidoNaoEnviado As Boolean = False, mb_ImpedirLancSemEstoque As Boolean = False
    ''' <summary>
    ''' Default form dimensions handed to ConfigForm when it reads and saves the form's layout.
    ''' </summary>
    Private ma_DimensaoForm() As Integer = {30, 50, 750, 1250}

    'variáveis do tecladoVirtual ListView
    Private mb_limpar_listview As Boolean = False, lv_item As ListViewItem = Nothing, mb_caixa_alta As Boolean = True

    ''' <summary>
    ''' Docks all four button panels to fill the same area, so only visibility decides which one
    ''' shows. AutoScroll lets long lists of buttons scroll.
    ''' </summary>
    Public Sub New()

        ' Chamada necessária para o designer.
        InitializeComponent()

        FlowLayoutPanel1.Dock = DockStyle.Fill
        FlowLayoutPanel2.Dock = DockStyle.Fill
        FlowLayoutPanel3.Dock = DockStyle.Fill
        FlowLayoutPanel4.Dock = DockStyle.Fill

        FlowLayoutPanel1.AutoScroll = True
        FlowLayoutPanel2.AutoScroll = True
        FlowLayoutPanel3.AutoScroll = True
        FlowLayoutPanel4.AutoScroll = True

        ConfiguraTecladoVirtual()
        AtribuiEventos()

    End Sub

    ''' <summary>
    ''' Reads the currency symbol, the stock and unsent-order flags and two timer intervals from the
    ''' parameters row with id 1. The connection is closed in Finally even when the read fails, so
    ''' the default field values are used instead.
    ''' </summary>
    Private Sub frmSensivelToque_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ConfigForm.LerConfigForm(Me, ma_DimensaoForm, True, True, False, Nothing, False)

        If AbreConexaoBancoDados(m_cn, True, Nothing) Then

            Dim Dr As OleDbDataReader
            Dim strsql As String
            Dim ex As Exception

            Try
                strsql = "SELECT SimboloMonetario, ShowMsgPedidoNaoEnviado, ImpedirLancSemEstoque, TempoRefrescarContas, TempoFormComandaAberto FROM parametros WHERE id = 1"
                Dr = GetDataReader(m_cn, strsql)

                If Dr.Read Then
                    ms_SimboloMoeda = Dr("SimboloMonetario").ToString
                    mb_ShowMsgPedidoNaoEnviado = Convert.ToBoolean(Dr("ShowMsgPedidoNaoEnviado"))
                    mb_ImpedirLancSemEstoque = Convert.ToBoolean(Dr("ImpedirLancSemEstoque"))
                    ' Both intervals are kept in the timers' Tag for later reading rather than in
                    ' Interval.
                    Timer1.Tag = Convert.ToInt32(Dr("TempoRefrescarContas"))
                    Timer2.Tag = Convert.ToInt32(Dr("TempoFormComandaAberto"))
                End If

                Dr.Close()

            Catch ex
                MessageBox.Show(ex.Message, "frmSensivelToque.LerDados")
            Finally
                m_cn.Close()
            End Try

        End If

        AtribuiVlrsTextBox()
        ' Runs before getGrupos because getImagem looks up group and product icons by key in
        ' ImageList_Produtos, which this call fills.
        getConfigBtnImgProdutos()
        getGarcons()
        getContas()
        ' Origem 0 also loads every group's product table into m_ds_prod.
        getGrupos(0)
        setGarcons()
        ConfigListView()
        Panel2.Enabled = False

    End Sub

    Private Sub frmSensivelToque_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ConfigForm.SalvaConfigForm(Me, ma_DimensaoForm, Nothing)

        ' Disposes the shared connection that every reader on this form opens and closes.
        m_cn.Dispose()

        Me.Dispose()

    End Sub

    Private Sub frmSensivelToque_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested

        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, "Quadro Monitor Sensivel Toque")

    End Sub

    Private Sub frmSensivelToque_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        ' Holds the form at no less than 1100 by 700, so the fixed offsets below stay positive.
        If Me.Width < 1100 Then Me.Width = 1100
        If Me.Height < 700 Then Me.Height = 700

        DimensionaPanel1()

        ListView1.Height = Me.Height - 519

        ' Keeps the button at a fixed gap below the list: at height 700 the list is 181 high and Y
        ' is 647 + (181 - 294) = 534.
        Comandar_Button.Location = New Point(170, 647 + (ListView1.Height - 294))

    End Sub

    ''' <summary>
    ''' Gives Panel1 whatever width Panel2 leaves. For example, at form width 1100 with a visible
    ''' Panel2 400 wide, Panel1 is 1100 - 15 - 400 = 685.
    ''' </summary>
    Private Sub DimensionaPanel1()

        Dim i_w_panel2 As Integer = 0

        If Panel2.Visible Then
            i_w_panel2 = Panel2.Width
        End If

        Panel1.Width = Me.Width - 15 - i_w_panel2
        Panel1.Height = Me.Height - 72

    End Sub

    ''' <summary>
    ''' Rebuilds the waiter panel. Each button has the waiter's photo, a DarkRed caption and
    ''' id_garcom in Tag. Only active waiters with id_garcom above 0 and id_papel above 1 are
    ''' listed, ordered by name.
    ''' </summary>
    Private Sub getGarcons()

        Dim w_btn As Integer, h_btn As Integer, f_size_btn As Integer

        GetDadosConfig(1, w_btn, h_btn, f_size_btn)

        DescartaBotoes(FlowLayoutPanel1)
        FlowLayoutPanel1.Controls.Clear()

        Dim strsql As String = "SELECT id_garcom, nome, foto, sexo FROM Garcons WHERE id_garcom > 0 And not desativado And id_papel > 1 ORDER BY nome"
        Dim dt As DataTable = lerDadosTabela(strsql)
        Dim bt As Button, img As Image, dr As DataRow

        For Each dr In dt.Rows

            img = getFoto(dr("foto").ToString(), dr("sexo").ToString)
            bt = criaBotao(System.Drawing.Color.DarkRed, img, w_btn, h_btn, f_size_btn, dr("nome").ToString(), dr("id_garcom"))

            FlowLayoutPanel1.Controls.Add(bt)

        Next

        dt.Dispose()

    End Sub

    ''' <summary>
    ''' Loads the photo file from the imgGarc folder. If the name is blank or no image comes back,
    ''' it uses the generic picture for the given sex.
    ''' </summary>
    Private Function getFoto(ByVal fileName As String, ByVal sexo As String) As Image

        fileName = fileName.Trim

        If fileName.Length > 0 Then
            getFoto = ConverteFileToImage.Converte(fileName, "\imgGarc\")
            If getFoto Is Nothing Then
                getFoto = getFotoGarcomGenerica(sexo)
            End If
        Else
            getFoto = getFotoGarcomGenerica(sexo)
        End If

    End Function

    Private Function getFotoGarcomGenerica(ByVal sexo As String) As Image

        ' The comparison is case-insensitive, so "f" and "F" both pick the female picture. Any
        ' other value, including empty, gives the male one.
        If sexo.ToUpper = "F" Then
            Return My.Resources.garconete
        Else
            Return My.Resources.Garcons
        End If

    End Function

    ''' <summary>
    ''' Rebuilds the account panel for ids from ini_id to fim_id. A return button with Tag 0 comes
    ''' first. Open accounts show the red table and closed ones the green table.
    ''' </summary>
    Private Sub getContas()

        Dim w_btn As Integer, h_btn As Integer, f_size_btn As Integer, ini_id As Integer, fim_id As Integer

        GetDadosConfig(2, w_btn, h_btn, f_size_btn, ini_id, fim_id)

        DescartaBotoes(FlowLayoutPanel2)
        FlowLayoutPanel2.Controls.Clear()

        Dim strsql As String = "SELECT id_conta, nome, aberta, taxaservico FROM Contas WHERE NOT desativada AND id_conta BETWEEN {0} AND {1} ORDER BY nome"
        strsql = String.Format(strsql, ini_id, fim_id)
        Dim dt As DataTable = lerDadosTabela(strsql)
        Dim bt As Button, img As Image, dr As DataRow

        'Cria o botao para retornar ao menu garcons
        bt = botaoRetornar(w_btn, h_btn, f_size_btn)
        bt.AccessibleName = "0"
        FlowLayoutPanel2.Controls.Add(bt)

        For Each dr In dt.Rows
            If Convert.ToBoolean(dr("aberta")) Then
                img = My.Resources.mesa_red
            Else
                img = My.Resources.mesa_verde
            End If
            bt = criaBotao(System.Drawing.Color.Black, img, w_btn, h_btn, f_size_btn, dr("nome").ToString(), dr("id_conta"))
            ' The account's service-tax rate travels in AccessibleName as text. Button_Click turns
            ' it back into a number with Convert.ToSingle when the account is chosen.
            bt.AccessibleName = dr("taxaservico").ToString()

            FlowLayoutPanel2.Controls.Add(bt)
        Next

        dt.Dispose()

    End Sub

    ''' <summary>
    ''' Lists only groups that have at least one active product priced above zero, so no group opens
    ''' an empty product panel.
    ''' </summary>
    Private Sub getGrupos(ByVal origem As Integer)

        Dim w_btn As Integer, h_btn As Integer, f_size_btn As Integer

        GetDadosConfig(3, w_btn, h_btn, f_size_btn)

        DescartaBotoes(FlowLayoutPanel3)
        FlowLayoutPanel3.Controls.Clear()

        Dim strsql As String = "SELECT id_grupo, grupo, icone_grupo FROM grupos WHERE id_grupo IN (Select id_grupo From produtos Where Not desativado And preco > 0) ORDER BY grupo"
        Dim dt As DataTable = lerDadosTabela(strsql)
        Dim bt As Button, dr As DataRow

        bt = botaoRetornar(w_btn, h_btn, f_size_btn)
        FlowLayoutPanel3.Controls.Add(bt)

        For Each dr In dt.Rows
            bt = criaBotao(System.Drawing.Color.DarkGreen, getImagem(dr("icone_grupo").ToString, 3), w_btn, h_btn, f_size_btn, dr("grupo").ToString(), dr("id_grupo"))
            FlowLayoutPanel3.Controls.Add(bt)
        Next

        If origem = 0 Then
            getTableProdutos(dt)
        End If

    End Sub

    ''' <summary>
    ''' Builds one DataTable per group, named after id_grupo and keyed on id_produto, and adds it to
    ''' m_ds_prod for getProdutos to find by name. The groups table passed in is disposed in
    ''' Finally, so callers must not use it afterward.
    ''' </summary>
    Private Sub getTableProdutos(ByRef dt_grupo As DataTable)

        If m_ds_prod.Tables.Count > 0 Then
            m_ds_prod.Clear()
        End If

        Dim dt As DataTable, dr As DataRow, strsql As String, ex As Exception

        Try

            OpenConection(m_cn)

            strsql = "SELECT p.id_produto, p.nome, p.preco, u.unidade, p.enviarpedido, p.obspedido, p.controlarestoque, p.estoque, p.incidetxservico, p.icone_produto FROM produtos AS p INNER JOIN unidade_medidas AS u ON u.id_un = p.id_un WHERE NOT p.desativado AND p.preco > 0 AND p.id_grupo = {0} ORDER BY p.nome"

            For Each dr In dt_grupo.Rows
                dt = GetDataTable(m_cn, String.Format(strsql, dr("id_grupo")))
                dt.PrimaryKey = New DataColumn() {dt.Columns.Item("id_produto")}
                dt.TableName = dr("id_grupo").ToString()
                m_ds_prod.Tables.Add(dt)
            Next

        Catch ex
            MessageBox.Show(ex.Message, "frmSensivelToque.getTableProdutos")
        Finally
            m_cn.Close()
            dt_grupo.Dispose()
        End Try

    End Sub

    Private Sub getConfigBtnImgProdutos()

        ' Fills the product button size, font size and icon size in one call. The icon size must
        ' be set on the ImageList before its images load.
        GetDadosConfig(4, w_btn_prod, h_btn_prod, font_size_btn_prod, w_img_prod, h_img_prod)
        ImageList_Produtos.Images.Clear()
        ImageList_Produtos.ImageSize = New Size(w_img_prod, h_img_prod)

        CargaImagem.CarregaImagemListaProdutos(ImageList_Produtos)

    End Sub

    ''' <summary>
    ''' Wraps GetDataTable with its own open and close of the connection. An error is shown in a
    ''' message box and the caller still gets a table.
    ''' </summary>
    Private Function lerDadosTabela(ByVal strsql As String) As DataTable

        Dim dt As DataTable = Nothing
        Dim ex As Exception

        Try
            OpenConection(m_cn)
            dt = GetDataTable(m_cn, strsql)
        Catch ex
            MessageBox.Show(ex.Message, "frmSensivelToque.LerDadosTabela")
        Finally
            m_cn.Close()
        End Try

        ' GetDataTable gives Nothing when the query fails; callers get an empty table instead.
        Return If(dt, New DataTable)

    End Function

    ''' <summary>
    ''' Disposes the panel's buttons with the font each was given, which also removes them.
    ''' </summary>
    Private Sub DescartaBotoes(ByVal painel As FlowLayoutPanel)
        For i As Integer = painel.Controls.Count - 1 To 0 Step -1
            Dim c As Control = painel.Controls(i)
            Dim f As Font = c.Font
            c.Dispose()
            f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Fills the product panel from the group's table in m_ds_prod. Product buttons get
    ''' AccessibleName "0" and the leading return button gets "-1", which AtribuiCorBotoes uses to
    ''' tell them apart.
    ''' </summary>
    Private Sub getProdutos(ByVal id_grupo As Integer)

        DescartaBotoes(FlowLayoutPanel4)
        FlowLayoutPanel4.Controls.Clear()

        Dim dt_prods As DataTable = m_ds_prod.Tables(id_grupo.ToString)

        Dim bt As Button = botaoRetornar(w_btn_prod, h_btn_prod, font_size_btn_prod)
        bt.AccessibleName = "-1"
        FlowLayoutPanel4.Controls.Add(bt)

        For Each dr As DataRow In dt_prods.Rows
            bt = criaBotao(System.Drawing.Color.DarkBlue, getImagem(dr("icone_produto").ToString, 4), w_btn_prod, h_btn_prod, font_size_btn_prod, dr("nome").ToString, dr("id_produto"))
            bt.AccessibleName = "0"
            FlowLayoutPanel4.Controls.Add(bt)
        Next

        ' Lists with more than 40 products get a second return button at the end, so the user need
        ' not scroll back up. Its AccessibleName is left empty, so recoloring skips it as well.
        If dt_prods.Rows.Count > 40 Then
            bt = botaoRetornar(w_btn_prod, h_btn_prod, font_size_btn_prod)
            FlowLayoutPanel4.Controls.Add(bt)
        End If

    End Sub

    ''' <summary>
    ''' Looks the icon up in ImageList_Produtos by file name as the key. A blank name or a missing
    ''' key falls back to a generic image chosen by origem.
    ''' </summary>
    Private Function getImagem(ByVal fileName As String, ByVal origem As Integer) As Image

        Dim img As Image = Nothing

        fileName = fileName.Trim

        If fileName.Length > 0 Then
            img = ImageList_Produtos.Images(fileName)
            If img Is Nothing Then
                img = getImgGenerico(origem)
            End If
        Else
            img = getImgGenerico(origem)
        End If

        Return img

    End Function

    Private Function getImgGenerico(ByVal origem As Integer) As Image

        Dim img_gen As Image = Nothing

        ' Origem 3 is the group step and 4 the product step. Any other value gets the generic
        ' products image.
        Select Case origem
            Case 3
                img_gen = My.Resources.CadastroGrupos
            Case 4
                img_gen = My.Resources.Comanda
            Case Else
                img_gen = My.Resources.Produtos
        End Select

        Return img_gen

    End Function

    ''' <summary>
    ''' Every button gets its own Font instance, which DescartaBotoes disposes with the button. Tag
    ''' holds the record id that Button_Click reads with CInt.
    ''' </summary>
    Private Function criaBotao(ByVal forecolor As System.Drawing.Color, _
                               ByVal image As Image, _
                               ByVal width_btn As Integer, _
                               ByVal height_btn As Integer, _
                               ByVal font_size As Integer, _
                               ByVal nome As String, _
                               ByVal id As Object, _
                               Optional ByVal btooltip As Boolean = False) As Button

        Dim bt As New Button

        bt.FlatStyle = FlatStyle.Flat
        bt.Size = New System.Drawing.Size(width_btn, height_btn)
        bt.Font = New System.Drawing.Font("Microsoft Sans Serif", font_size, FontStyle.Bold)
        bt.ForeColor = forecolor
        bt.BackColor = Color.FromArgb(240, 240, 240)
        bt.TextAlign = ContentAlignment.BottomCenter
        bt.ImageAlign = ContentAlignment.TopCenter
        bt.Image = image
        bt.Text = nome
        bt.Tag = id
        If btooltip Then
            ToolTip1.SetToolTip(bt, nome)
        End If

        AddHandler bt.Click, AddressOf Button_Click

        Return bt

    End Function

    ''' <summary>
    ''' Tag 0 is what Button_Click treats as a return on steps 2, 3 and 4. The font is 3 points
    ''' larger than the caller's size.
    ''' </summary>
    Private Function botaoRetornar(ByVal width_btn As Integer, _
                                   ByVal height_btn As Integer, _
                                   ByVal font_size As Integer) As Button

        Dim bt As New Button

        bt.FlatStyle = FlatStyle.Flat
        bt.Size = New System.Drawing.Size(width_btn, height_btn)
        bt.Font = New System.Drawing.Font("Microsoft Sans Serif", font_size + 3, FontStyle.Bold)
        bt.ForeColor = Color.LightSlateGray
        bt.BackColor = Color.FromArgb(240, 240, 240)
        bt.TextAlign = ContentAlignment.BottomCenter
        bt.ImageAlign = ContentAlignment.MiddleCenter
        bt.Image = My.Resources.seta_esquerda
        bt.Text = "Retornar"
        bt.Tag = 0
        ToolTip1.SetToolTip(bt, "<-- Retorna ao quadro anterior")

        AddHandler bt.Click, AddressOf Button_Click

        Return bt

    End Function

    ''' <summary>
    ''' Updates the name and open or closed picture of account buttons already on the panel,
    ''' matching rows by the id in Tag. It takes the id range from the ini_bt_2 and fim_bt_2 text
    ''' boxes. Buttons with Tag 0 are skipped. Buttons with no matching row keep their look, and no
    ''' buttons are added.
    ''' </summary>
    Private Sub ResfrescaContas()

        Dim strsql As String = "SELECT id_conta, nome, aberta FROM Contas WHERE NOT desativada AND id_conta BETWEEN {0} AND {1} ORDER BY nome"
        Dim ini_id As Integer = Convert.ToInt32(ini_bt_2.Text), fim_id As Integer = Convert.ToInt32(fim_bt_2.Text)
        strsql = String.Format(strsql, ini_id, fim_id)
        Dim dt As DataTable = lerDadosTabela(strsql)
        ' A failed read gives a table without columns; the buttons then keep what they show.
        If dt.Columns.Count = 0 Then Exit Sub
        dt.PrimaryKey = New DataColumn() {dt.Columns.Item("id_conta")}
        Dim bt As Button, dr() As DataRow, aberta As Boolean, id_conta As Integer

        For Each obj As Object In FlowLayoutPanel2.Controls

            If TypeOf obj Is Button Then
                bt = CType(obj, Button)
                id_conta = Convert.ToInt32(bt.Tag)
                If id_conta > 0 Then
                    dr = dt.Select("id_conta = " & id_conta)
                    If dr.Length > 0 Then
                        bt.Text = dr(0)("nome").ToString()
                        aberta = Convert.ToBoolean(dr(0)("aberta"))
                        If aberta Then
                            bt.Image = My.Resources.mesa_red
                        Else
                            bt.Image = My.Resources.mesa_verde
                        End If
                    End If
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns to the waiter step. It empties the order list first, so pending items are discarded,
    ''' and hides Panel2 before Panel1 is resized.
    ''' </summary>
    Private Sub setGarcons()

        If ListView1.Items.Count > 0 Then
            ListViewClear()
        End If

        Panel2.Visible = False
        DimensionaPanel1()
        FlowLayoutPanel2.Visible = False
        FlowLayoutPanel3.Visible = False
        FlowLayoutPanel4.Visible = False
        FlowLayoutPanel1.Visible = True
        FlowLayoutPanel1.Focus()
        mi_flow_selec = 1
        TituloLabel(mi_flow_selec)
        Config_Button.Visible = True
        AtivarCta_Button.Visible = False

        DesativaTimer1()

    End Sub

    ''' <summary>
    ''' Shows the account step. Timer1 is switched on only here; setGarcons and setGrupos switch it
    ''' off.
    ''' </summary>
    Private Sub setContas()

        Panel2.Visible = False
        FlowLayoutPanel1.Visible = False
        FlowLayoutPanel3.Visible = False
        FlowLayoutPanel2.Visible = True
        DimensionaPanel1()
        FlowLayoutPanel2.Focus()
        mi_flow_selec = 2
        TituloLabel(mi_flow_selec)
        Config_Button.Visible = False
        AtivarCta_Button.Visible = True
        GroupBox1.Visible = False

        AtivaTimer1()

    End Sub

    Private Sub setGrupos()

        AtivarCta_Button.Visible = False

        ' Panel2 stays visible while the list has items, so pending items remain on screen when
        ' the user goes back to pick another group.
        If ListView1.Items.Count = 0 Then
            Panel2.Visible = False
            DimensionaPanel1()
        End If
        FlowLayoutPanel2.Visible = False
        FlowLayoutPanel4.Visible = False
        FlowLayoutPanel3.Visible = True
        FlowLayoutPanel3.Focus()
        mi_flow_selec = 3
        TituloLabel(mi_flow_selec)

        DesativaTimer1()

    End Sub

    ''' <summary>
    ''' Does not touch Timer1, because this step is only reached from the group step, where the
    ''' timer is already off.
    ''' </summary>
    Private Sub setProdutos()

        AtivarCta_Button.Visible = False
        FlowLayoutPanel2.Visible = False
        FlowLayoutPanel3.Visible = False
        FlowLayoutPanel4.Visible = True
        FlowLayoutPanel4.Focus()
        mi_flow_selec = 4
        TituloLabel(mi_flow_selec)
        CorBotaoAddLista()

    End Sub

    Private Sub Button_Click(sender As Object, e As System.EventArgs)

        ' Return buttons have Tag 0, so id 0 means return on the account, group and product steps.
        ' Waiter ids come from rows with id_garcom above 0.
        Dim id As Integer = CInt(CType(sender, Button).Tag), nome_selec As String = CType(sender, Button).Text

        Select Case mi_flow_selec

            Case 1
                mi_cod_garcom = id : ms_nome_garcom = nome_selec
                setContas()

            Case 2
                If id = 0 Then
                    setGarcons()
                Else
                    mi_cod_conta = id : ms_nome_conta = nome_selec
                    ' Reached only for real account buttons, whose AccessibleName holds the
                    ' service-tax rate. The return button carries "0" and takes the branch above.
                    mg_taxaservico = Convert.ToSingle(CType(sender, Button).AccessibleName)
                    setGrupos()
                End If

            Case 3
                If id = 0 Then
                    ' Going back to the accounts is blocked only when ImpedirRetorno_CheckBox is
                    ' checked and the list still has items.
                    If Not ImpedirRetorno_CheckBox.Checked OrElse ListView1.Items.Count = 0 Then
                        setContas()
                    Else
                        MensagemTimer("Tem produto(s) na lista. Ou comande ou exclua para poder retornar ao quadro de contas.", "Retorno", 1500)
                    End If
                Else
                    mi_cod_grupo = id : ms_nome_grupo = nome_selec
                    ' Fills the product panel before it is shown, then clears the previous product
                    ' choice and quantity.
                    getProdutos(mi_cod_grupo)
                    setProdutos()
                    LimpaSelecAnterior()
                End If

            Case 4
                If mb_limpar_listview Then
                    ListViewClear()
                End If

                If id = 0 Then
                    setGrupos()
                Else
                    mi_cod_produto = id : ms_nome_produto = nome_selec
                    ' The title moves one step past 4 to show the step where a quantity is
                    ' entered.
                    TituloLabel(mi_flow_selec + 1)
                    setTelaIncluirProduto(0)
                    CorBotãoSelecionado(CType(sender, Button))
                End If
        End Select

    End Sub

    Private Sub LimpaSelecAnterior()

        TituloLabel(mi_flow_selec + 1)
        Produto_Label.Text = ""
        Quantidade_TextBox.Text = ""
        Add_Lista_Button.Enabled = False

    End Sub

    ''' <summary>
    ''' Resets every product button's color first, so only the clicked one is highlighted. Buttons
    ''' marked "1" turn DarkRed and the others DarkGreen.
    ''' </summary>
    Private Sub CorBotãoSelecionado(ByRef btn_selec As Button)

        AtribuiCorBotoes()
        If btn_selec.AccessibleName = "1" Then
            btn_selec.ForeColor = Color.DarkRed
        Else
            btn_selec.ForeColor = Color.DarkGreen
        End If

    End Sub

    ''' <summary>
    ''' Casts every control in FlowLayoutPanel4 to Button, which holds because getProdutos adds
    ''' nothing else. Buttons marked "-1" or with an empty AccessibleName, the return buttons, keep
    ''' their color.
    ''' </summary>
    Private Sub AtribuiCorBotoes()

        Dim btn As Button
        For Each obj As Object In FlowLayoutPanel4.Controls
            btn = CType(obj, Button)
            If btn.AccessibleName = "1" Then
                btn.ForeColor = Color.Red
            ElseIf btn.AccessibleName = "0" Then
                btn.ForeColor = Color.DarkBlue
            End If
        Next

    End Sub

End Class
