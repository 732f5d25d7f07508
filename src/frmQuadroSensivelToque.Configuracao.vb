Imports System.Data.OleDb

Partial Public Class frmQuadroSensivelToque
    Inherits System.Windows.Forms.Form

    'Alterado 04/08/2016: Adicionei controle para impedir que o retorno de mesas/produtos seja acima de 89 caracteres.
    'Alterado em 25/07/2013: Colocado controle para impedir que clientes sem referencia seja alterado
    'Alterado em 15/03/2013: Colocado envio síncrono qdo é fechado a mesa
    'Alterado 07/10/2010: Retirado do envio de msg a comanda de origem quando transfere a conta de uma mesa para outra
    'Alterado 01720 : Implementado botăo para liberar comissăo por mesa
    'Alterado 01720 : Buscar o ultimo numero de serie atribuido nos itens da tabela Conta
    'Alteraçăo 21/07/2008 : Permitir a transferencia de uma conta de uma mesa A para uma outra mesa B, mesmo que na mesa B ja haja conta(s) em aberto. 
    '31/10/2007 : adicionado no ::refazpagto anchor.clear a linhalst(anchor.index)
    'ambas 31/10/2007 : liberaçăo e bloqueio de toque em review
    '29/04/2007 : Separar as cotas com mais de um cliente
    '26/04/2007 : tratar alteraçăo de nome nas linhas lista
    '04/04/2007 : adicionar sccnt no sql do updatecount
    'Alterado 09/04/2007 : Avisar que precisa selecionar algum item para seguir com o pagto
    'Alterado 03/04/2007 : Verificar se tem comissoes marcadas para salvar
    'Alterado 21/03/2007 : Verificar se tem comissoes marcadas para salvar
    '26/02/2007 : Emitir o Kardex de sccnt se for o proprio cliente
    'Alterado 20/02/2007 : Permitir que o fisico seja parcial ou cotas iguais - 'Alterar as cotas iguais e depois quando ela for usada inteiramente é excluida
    'Alterado 17/11/2006 : Qdo troca nome cliente mas tem cliente fid, calcular descontos por nome cliente, se fohouver
    'Alterado 13/11/2006 : Enviar Cta26 com desconto nome cliente
    'Alterado 17/01/2006 : Colocar a ult coluna DT na ResumoFisico
    'Alterado 28/10/2005 : Colocar a mesa na listview de contas de origem.
    'Alterado 03/08/2005 : Verificar se o preço é diferente na conta, para alterar em todo o pedido.

    'Alterado 15/05/05 : Ao fechar a mesa, gravar cta24 com estoque = 5.
    'Alteraçăo em  27/04/05 : Afastar a imagem dos botőes que recebem cliente.
    'Alterado 17/02/2005 : Salvar o local de produçăo do produto para ser impresso em bematech.

    Public Enum pos_tab As Integer
        preco = 2
        unid = 3
        envped = 4
        obsped = 5
        ctrest = 6
        estoq = 7
        inctxserv = 8
    End Enum

    ''' <summary>
    ''' Loads ConfigTelaSenToque from parametros id 1 into the text boxes: sections split by ":",
    ''' fields by ";". On Error Resume Next skips any missing section, missing field or bad value,
    ''' so that box keeps its previous text.
    ''' </summary>
    Private Sub AtribuiVlrsTextBox()
        On Error Resume Next
        Dim vlr As String
        Dim fields() As String
        Dim sfields() As String

        'Retorna a string de configuraçăo que está na tabela de parametros ..
        Conexao.OpenConection(m_cn)
        vlr = Oper_Dados.GetFirstColumn(m_cn, "Select ConfigTelaSenToque From parametros Where id = 1", "").ToString()
        m_cn.Close()

        'Alterado 13/07/10 : Se o valor retornado estiver vazio, entăo atribuir para tela vlr padrăo..
        If vlr.Trim.Equals("") Then
            ' Default layout, in section order: mesa comum w;h;font, mesa sensível
            ' w;h;font;ini;fim, produtos w;h;font, grupo w;h;font;img w;img h, then the retorno
            ' flag. For example "150;120;14;1;60" sets width 150, height 120, font 14, ini 1 and
            ' fim 60.
            vlr = "300;310;14:150;120;14;1;60:150;120;14:170;130;14;68;74:1"
        End If

        ' A ":" inside any field would shift every later section one place.
        sfields = vlr.Split(CChar(":"))

        'Item1 - Mesa comum ...+ + + + + + + + + + + + + + + + + + + + + + + + + + + +
        fields = sfields(0).Split(CChar(";"))

        w_bt_1.Text = fields(0)
        h_bt_1.Text = fields(1)
        f_bt_1.Text = fields(2)

        'Item2 - Mesa Sensivel ...+ + + + + + + + + + + + + + + + + + + + + + + + + + +
        fields = Nothing
        fields = sfields(1).Split(CChar(";"))

        w_bt_2.Text = fields(0)
        h_bt_2.Text = fields(1)
        f_bt_2.Text = fields(2)

        ini_bt_2.Text = fields(3)
        fim_bt_2.Text = fields(4)

        'Item3 - Produtos ...+ + + + + + + + + + + + + + + + + + + + + + + + + + +
        fields = Nothing
        fields = sfields(2).Split(CChar(";"))

        w_bt_3.Text = fields(0)
        h_bt_3.Text = fields(1)
        f_bt_3.Text = fields(2)

        'Item4 - Grupo ...+ + + + + + + + + + + + + + + + + + + + + + + + + + + + + ..
        fields = Nothing
        fields = sfields(3).Split(CChar(";"))

        w_bt_4.Text = fields(0)
        h_bt_4.Text = fields(1)
        f_bt_4.Text = fields(2)
        ' Strings with only three grupo fields get the image size 68 by 74 filled in, then
        ' SalvaConfig runs.
        If fields.Length > 3 Then
            w_img_4.Text = fields(3)
            h_img_4.Text = fields(4)
        Else
            w_img_4.Text = "68"
            h_img_4.Text = "74"
            SalvaConfig()
        End If

        ' Only a five-section string sets the checkbox; with four sections it keeps its current
        ' state. CBool takes "1" as True and "0" as False.
        If sfields.Length = 5 Then ImpedirRetorno_CheckBox.Checked = CBool(sfields(4))
    End Sub

    ''' <summary>
    ''' Reads the boxes back as integers. iini and ifim are the ini/fim range for item 2 and the
    ''' image width/height for item 4. For items 1 and 3 they stay 0. For any other item the other
    ''' ByRef values keep whatever the caller passed in. Empty or non-numeric text makes
    ''' Convert.ToInt32 throw, and no handler here catches it.
    ''' </summary>
    Private Sub GetDadosConfig(ByVal item As Integer, _
                               ByRef iwidth As Integer, _
                               ByRef iheight As Integer, _
                               ByRef ifont As Integer, _
                               Optional ByRef iini As Integer = 0, _
                               Optional ByRef ifim As Integer = 0)

        iini = 0
        ifim = 0
        Select Case item
            Case 1
                iwidth = Convert.ToInt32(w_bt_1.Text)
                iheight = Convert.ToInt32(h_bt_1.Text)
                ifont = Convert.ToInt32(f_bt_1.Text)
            Case 2
                iwidth = Convert.ToInt32(w_bt_2.Text)
                iheight = Convert.ToInt32(h_bt_2.Text)
                ifont = Convert.ToInt32(f_bt_2.Text)
                iini = Convert.ToInt32(ini_bt_2.Text)
                ifim = Convert.ToInt32(fim_bt_2.Text)
            Case 3
                iwidth = Convert.ToInt32(w_bt_3.Text)
                iheight = Convert.ToInt32(h_bt_3.Text)
                ifont = Convert.ToInt32(f_bt_3.Text)
            Case 4
                iwidth = Convert.ToInt32(w_bt_4.Text)
                iheight = Convert.ToInt32(h_bt_4.Text)
                ifont = Convert.ToInt32(f_bt_4.Text)
                iini = Convert.ToInt32(w_img_4.Text)
                ifim = Convert.ToInt32(h_img_4.Text)
        End Select

    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the dialog closes, so HouveAtivacao is read only after the user is
    ''' done. Contas are reloaded only when something was reactivated.
    ''' </summary>
    Private Sub AtivarCta_Button_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles AtivarCta_Button.Click

        With frmQuadroDesativadas
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowDialog()
            .BringToFront()

            If .HouveAtivacao Then getContas()

            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Members run 0 to 3 in declaration order, so reordering them changes every index that uses
    ''' them.
    ''' </summary>
    Private Enum itens_lv As Integer
        prod
        quant
        preco
        obs
    End Enum

    Public Enum tipo_select As Integer
        garcom = 1
        conta = 2
        grupo = 3
        produto = 4
    End Enum

End Class
