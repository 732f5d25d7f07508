Imports System.Data.OleDb

Public Class frmEncerramentoConta

#Region "Variáveis no módulo"

    Private Const kIniMatriz As Integer = 0     'Indice inicial da matriz
    Private Const kMaxIdxCtrl As Integer = 4    'Indice máximo dos controles
    ''' <summary>
    ''' Tag of Outros and the first item index served by the combo.
    ''' </summary>
    Private Const kIdxComboBox As Integer = 5   'Indice que identifica o combo box

    Private m_TotalReceber As Decimal = 0.0     'Valor total a receber

    Private m_ValorAdiant As Decimal = 0.0      'Valor do adiantamento

    Private mi_Origem As Integer = 0                'Local onde foi originada a chamada deste formulário

    Private m_IdComanda As Integer = 0              'Identificador da comanda
    Private m_IdConta As Integer = 0                'Identificador da conta / cliente
    Private m_NomeConta As String = String.Empty    'Nome da conta
    Private m_NumeroCupom As Integer = 0            'Número do cupom
    Private m_SimboloMoeda As String = "R$"         'Símbolo da moeda padrão
    Private m_IdGarcom As Integer = 0               'Identificador do garçom
    Private m_TaxaServico As Decimal = 0.0         'Valor da taxa de serviço

    Private maTextoCBox() As String                 'Matriz com os textos da combobox
    Private maValorCBox() As Decimal                'Matriz com os valores da combobox
    Private maValorCBoxTag() As Decimal             'Matriz com os valores da combobox para gravar na Tag
    ''' <summary>
    ''' One slot per fixed box, indexed by the box Tag 0-4.
    ''' </summary>
    Private maValorTag(4) As Object                 'Matriz que armazena os valores dos controles principais

    Private mbImprimiuValeTroco As Boolean = False          'Indica se o vale troco foi impresso

    Private mbItemDebitado() As Boolean             'Informa se o item foi debitado na conta corrente

    'Vetores
    Private aIdItem() As Integer                    'Identificador do item
    Private aCCorrente() As Boolean                 'Indica se o item é debitado em conta corrente
    Private aValeTroco() As Boolean                 'Indica se o valor é um vale troco
    Private aExtraConta() As Boolean                'Indica se é um item extra que não gerá conta
    Private aRetificador() As Boolean               'Indica se o item é retificador
    Private aSomarNoCaixa() As Boolean              'Informa se o item faz parte de ContasReceber
    Private aDesconto() As Boolean                  'Indica se o item é um desconto
    Private aCod_Cliente() As String                'Informa o código do cliente (caso o item seja conta corrente)

    Private mbJaApresCxDesconto As Boolean = False      'Indica se já foi apresentado o text box do desconto

    Private miQuantReg As Integer = 0               'Armazena a quantidade de itens de caixa

    Private mdTroco As Decimal = 0.0                'Intermédia o uso desta informação entre rotinas
    Private mdTotalRecebido As Decimal = 0.0        'Soma de todos os valores informados

    Private mdValeTrocoEmitido As Decimal           'Valor do vale troco emitido
    Private mdLimiteTrocoNegativo As Decimal = 0.0  'Limite máximo de troco negativo permitido (sem dar satisfação)

    Private mbApresResumoReceb As Boolean = False           'Conteúdo do campo ApresResumoReceb da tabela Parametros
    Private mbDesativarCtaNoEncerramento As Boolean = False 'Informa se é para desativar as contas ao encerrar
    ''' <summary>
    ''' Accounts with an id at or below this are never deactivated on closing.
    ''' </summary>
    Private miLimiteDesativarCtas As Integer = 50           'Limite de desativação de contas (não desativar abaixo do [50])
    Private mbAlterarNomeCtaDesativada As Boolean = False   'Informa se é para alterar o nome da conta ao desativar
    Private msNomeCtaDesativada As String = "conta ###"    'Nome padrão da conta desativada

    Private m_cn As OleDbConnection = Nothing       'Conexão a ser utilizada no processo

    Private maDimensaoForm() As Integer = {50, 50}  'Dimensão e posição do Form

#End Region

    Public Property TotalReceber() As Decimal
        Get
            TotalReceber = m_TotalReceber
        End Get
        Set(ByVal Value As Decimal)
            m_TotalReceber = Value
            ' Boxes are compared with this label's text when moving the amount or subtracting a
            ' discount, so it must be set through this property.
            TotalReceber_Label.Text = Mascara(m_TotalReceber, 0, False, 0)
        End Set
    End Property

    Public WriteOnly Property Origem() As Integer
        Set(ByVal Value As Integer)
            mi_Origem = Value
        End Set
    End Property

    Public WriteOnly Property NomeConta() As String
        Set(ByVal Value As String)
            m_NomeConta = Value
            ' Each set appends to the label's current text, so setting it twice shows the name
            ' twice.
            Descricao_Label.Text = Descricao_Label.Text.Trim & Space(1) & m_NomeConta
        End Set
    End Property

    Public WriteOnly Property Id_Conta() As Integer
        Set(ByVal Value As Integer)
            m_IdConta = Value
        End Set
    End Property

    Public WriteOnly Property Id_Comanda() As Integer
        Set(ByVal Value As Integer)
            m_IdComanda = Value
        End Set
    End Property

    Public WriteOnly Property NumeroCupom() As Integer
        Set(ByVal Value As Integer)
            m_NumeroCupom = Value
        End Set
    End Property

    Public WriteOnly Property SimboloMoeda() As String
        Set(ByVal Value As String)
            m_SimboloMoeda = Value
            ' CalculaTroco later replaces Label_Troco's caption with its own texts.
            Label_TotalReceber.Text = My.Resources.F25_TIT_TOTAL_A_RECEBER.Trim & Space(1) & m_SimboloMoeda & ": "
            Label_Troco.Text = My.Resources.F25_MSG_TROCO_2.Trim & Space(1) & m_SimboloMoeda & ": "
        End Set
    End Property

    Public WriteOnly Property Id_Garcom() As Integer
        Set(ByVal value As Integer)
            m_IdGarcom = value
        End Set
    End Property

    Public WriteOnly Property TaxaServico() As Decimal
        Set(ByVal value As Decimal)
            m_TaxaServico = value
        End Set
    End Property

    Public ReadOnly Property ValorAdiantamento() As Decimal
        Get
            ' Reads the box as it is now, not the value loaded from Contas.
            Return CToDec(Adiantamento.Text)
        End Get
    End Property

    Private Sub frmEncerramentoConta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Encerramento_ico

        LerPosicaoForm(Me, maDimensaoForm)

        ' A saved maximized state is dropped; the form has no maximize box.
        If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal

        ' Faz a conexao com o banco de dados
        If AbreConexaoBancoDados(m_cn, True, Nothing) Then
            Try

                ConfiguraControles() 'Configura os controles do formulário

                Dim strSQL As String
                Dim myReader As OleDbDataReader
                strSQL = "SELECT Adiantamento FROM Contas WHERE Id_Conta = @Id_Conta"
                myReader = GetDataReader(m_cn, strSQL, "@Id_Conta", m_IdConta)
                If myReader.Read Then
                    m_ValorAdiant = CToDec(myReader("Adiantamento"))
                    If m_ValorAdiant > 0 Then Adiantamento.Text = Mascara(m_ValorAdiant, 0, True, 0)
                End If
                myReader.Close()

                'Parametros para fechamento de conta e gaveta financeira
                strSQL = "SELECT ApresResumoReceb, LimiteTrocoNegativo, DesativarCtaNoEncerramento," & _
                    " LimiteDesativarCtas, AlterarNomeCtaDesativada, NomeCtaDesativada FROM Parametros WHERE Id = 1"
                ' If the parameters cannot be read, the field defaults above stay in force.
                Try
                    myReader = GetDataReader(m_cn, strSQL)
                    If myReader.Read Then
                        mbApresResumoReceb = CBool(myReader("ApresResumoReceb"))
                        ' Stored as a positive limit, whatever sign is saved.
                        mdLimiteTrocoNegativo = Math.Abs(CToDec(myReader("LimiteTrocoNegativo")))
                        mbDesativarCtaNoEncerramento = CBool(myReader("DesativarCtaNoEncerramento"))
                        miLimiteDesativarCtas = CInt(myReader("LimiteDesativarCtas"))
                        mbAlterarNomeCtaDesativada = CBool(myReader("AlterarNomeCtaDesativada"))
                        msNomeCtaDesativada = myReader("NomeCtaDesativada").ToString
                    End If
                    myReader.Close()
                Catch ex As Exception

                End Try

                AcionarGavetaDinheiro(m_cn)

            Catch excpt As Exception
                MessageBox.Show(excpt.Message, "frmEncerramentoConta.Load")
            Finally
                ' The connection is closed after loading, and each later database step opens or
                ' uses m_cn again.
                m_cn.Close()
            End Try
        End If

        Me.TopMost = True
        Me.BringToFront()

        ' Reset after loading so the dialog only closes through the explicit handlers.
        Me.DialogResult = Windows.Forms.DialogResult.None

    End Sub

    Private Sub frmEncerramentoConta_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Dim ii_achou As Boolean = False

        ' From the running account screen the whole remainder goes to the first running account
        ' item, and Valor_000 is not prefilled.
        If mi_Origem = OrigemFechamentoConta.ContaCorrente Then ii_achou = AtribuiValorCCorrente()

        If Not ii_achou Then
            ' AtribuirValorItem fires TextChanged, and CalculaTroco then sets the button state
            ' from the new change. When the advance already covers the total nothing is assigned,
            ' so the button stays disabled until a value is typed.
            Encerrar_Button.Enabled = False         'Primeiro calcula o valor, depois habilita o botão
            Dim valorRec As Decimal = m_TotalReceber - m_ValorAdiant
            If valorRec > 0 Then
                AtribuirValorItem(0, valorRec)
            Else
                Troco_Label.Text = Mascara(valorRec, 0, True, 0)
            End If
            Valor_000.Focus()
            Valor_000.SelectAll()
        End If
        ' Clears any advance stored by a previous session, so cancel only restores one folded in
        ' this session.
        Adiantamento.Tag = 0

    End Sub

    Private Sub frmEncerramentoConta_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        SalvaPosicaoForm(Me, maDimensaoForm)
        m_cn.Dispose()

    End Sub

    ''' <summary>
    ''' KeyPreview is on, so F2 and Esc work from any control. F2 does nothing while closing is
    ''' disabled.
    ''' </summary>
    Private Sub Formulario_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode.Equals(Keys.F2) Then
            If Encerrar_Button.Enabled Then Encerrar_Button.PerformClick()
        ElseIf e.KeyCode.Equals(Keys.Escape) Then
            Cancelar_Button.PerformClick()
        End If
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Encerramento_Conta)
    End Sub

    Private Function AtribuiValorCCorrente() As Boolean

        Dim ii_achou As Boolean = False

        'Atribui o valor ao controle, conforme o item de conta corrente
        For i_idx = kIniMatriz To miQuantReg - 1
            If aCCorrente(i_idx) Then
                AtribuirValorItem(i_idx, m_TotalReceber - m_ValorAdiant)
                FocoNoItem(i_idx)
                ii_achou = True
                Exit For
            End If
        Next

        Return ii_achou

    End Function

    Private Sub SalvaAdiantamento()
        Try
            m_cn.Open()

            ' Atualiza o valor do adiantamento
            Dim strSQL As String = "UPDATE Contas SET Adiantamento = @Adiantamento WHERE Id_Conta = @Id_Conta"
            Using myCmd As New OleDbCommand
                myCmd.Connection = m_cn
                m_ValorAdiant = CToDec(Adiantamento.Text)
                myCmd.Parameters.Add("@Adiantamento", OleDbType.Currency, 8, "Adiantamento").Value = m_ValorAdiant
                ExecutaSQL(myCmd, strSQL, "@Id_Conta", m_IdConta)
            End Using

        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "frmEncerramentoConta.SalvaAdiantamento")
        Finally
            m_cn.Close()
        End Try

    End Sub

    Private Sub ConfiguraControles()

        LimpaLabelsItens()

        Try
            ' Carrega os itens do último caixa
            Dim dt_caixa As DataTable = Nothing
            ' The item arrays come back in dt_caixa row order ("Ordem"), which is the index used
            ' everywhere in this form. The first five rows take the fixed boxes, the rest go to
            ' the combo.
            miQuantReg = Oper_ItensCaixa.CarregaItens(m_cn, aIdItem, Nothing, aSomarNoCaixa, Nothing, aRetificador, _
                    aCCorrente, aValeTroco, aExtraConta, aDesconto, aCod_Cliente, "Desativado = 0", dt_caixa, "Ordem")
            ' One flag per item. With no items the array is left empty.
            ReDim Preserve mbItemDebitado(miQuantReg - 1)
            ' Passa por todos os controles (TextBox) alterando suas propriedades
            Dim i_idx As Integer = 0
            For Each dr As DataRow In dt_caixa.Rows
                ' Identifica o Id do item com o controle
                Select Case i_idx

                    Case Is = 0
                        Item_000.Text = dr.Field(Of String)("Nome")
                        Valor_000.Enabled = True

                    Case Is = 1
                        Item_001.Text = dr.Field(Of String)("Nome")
                        Valor_001.Enabled = True

                    Case Is = 2
                        Item_002.Text = dr.Field(Of String)("Nome")
                        Valor_002.Enabled = True

                    Case Is = 3
                        Item_003.Text = dr.Field(Of String)("Nome")
                        Valor_003.Enabled = True

                    Case Is = 4
                        Item_004.Text = dr.Field(Of String)("Nome")
                        Valor_004.Enabled = True

                    Case Else
                        CargaComboBox(dr)

                End Select

                ' Only items 1-4 are checked and only the first discount gets the rate field, so a
                ' discount at index 0 never gets it.
                If i_idx > 0 AndAlso i_idx <= 4 AndAlso Not mbJaApresCxDesconto AndAlso aDesconto(i_idx) Then
                    'Se for desconto, apresenta o campo que recebe a taxa do desconto
                    ApresentaCampoTaxaDesconto(i_idx, 0)
                    mbJaApresCxDesconto = True
                End If

                i_idx += 1

            Next

            If Outros_ComboBox.Items.Count > 0 Then
                Outros.Enabled = True
                Outros_ComboBox.Enabled = True
                Outros_ComboBox.SelectedIndex = 0
            Else
                Outros.Enabled = False
                Outros_ComboBox.Enabled = False
            End If

        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "frmEncerramentoConta.ConfiguraControles")
        End Try

    End Sub

    Private Sub LimpaLabelsItens()

        Item_001.Text = String.Empty
        Item_002.Text = String.Empty
        Item_003.Text = String.Empty
        Item_004.Text = String.Empty

    End Sub

    'Carregará o combo box com os dados
    Private Sub CargaComboBox(row As DataRow)

        Dim s_description As String = "? description ?"

        Try
            s_description = row.Field(Of String)("Nome").ToString.TrimEnd
        Catch excpt As Exception

        End Try

        Try
            ' Combo position, maTextoCBox, maValorCBox and maValorCBoxTag must stay aligned, since
            ' index idx - 5 reads all of them.
            Outros_ComboBox.Items.Add(s_description)
            Dim i_idx As Integer = Outros_ComboBox.Items.Count - 1
            If i_idx > -1 Then
                ReDim Preserve maTextoCBox(i_idx)
                ReDim Preserve maValorCBox(i_idx)
                ReDim Preserve maValorCBoxTag(i_idx)
                maTextoCBox(i_idx) = row.Field(Of String)("Nome")
                maValorCBox(i_idx) = 0
                maValorCBoxTag(i_idx) = 0
            Else                    'Não há itens
                ReDim maTextoCBox(0)
                ReDim maValorCBox(0)
                ReDim maValorCBoxTag(0)
                maTextoCBox(0) = ""
                maValorCBox(0) = 0
                maValorCBoxTag(0) = 0
                Outros_ComboBox.Enabled = False
                Outros.Enabled = False
            End If

        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "frmEncerramentoConta.CargaComboBox")
        End Try

    End Sub

#Region "Controles"

    Private Sub Transfere_Button_Click(sender As Object, e As EventArgs) Handles Transfere_Button.Click

        mdTroco = ValorTroco()
        ' Only a missing amount is stored, as a positive value, for the next click on a value box
        ' to paste.
        If mdTroco < 0 Then
            Transfere_Button.Tag = System.Math.Abs(mdTroco)
        Else
            Transfere_Button.Tag = 0
        End If

    End Sub

    Private Sub Valor_Click(sender As Object, e As EventArgs) Handles _
        Valor_000.Click, Valor_001.Click, Valor_002.Click, Valor_003.Click, _
        Valor_004.Click, Outros.Click

        ' A missing amount stored by Transfere_Button is pasted into the clicked box once and then
        ' cleared. Otherwise a pending advance may be folded into this item.
        If CToDec(Transfere_Button.Tag) > 0 Then
            CType(sender, TextBox).Text = Mascara(Transfere_Button.Tag.ToString, 0, True, 0)
            Transfere_Button.Tag = 0
        ElseIf CToDec(Adiantamento.Text) > 0 Then
            SomaAdiantamento(GetIndice(sender))
        End If

        TransfereValorItemFoco(sender)

    End Sub

    Private Sub TransfereValorItemFoco(sender As Object)

        If Not aDesconto(GetIndice(sender)) Then

            Dim txt As TextBox = CType(sender, TextBox)

            For Each ctrl As Control In GroupBox1.Controls

                ' Compares text, so a box is moved only when its text is exactly the same string
                ' as the amount-due label. Only the first match is moved, and discount items never
                ' pull the amount.
                If TypeOf ctrl Is TextBox AndAlso txt.Name <> ctrl.Name AndAlso ctrl.Text = TotalReceber_Label.Text Then
                    My.Application.DoEvents()
                    txt.Text = ctrl.Text
                    My.Application.DoEvents()
                    ctrl.Text = ""
                    If ctrl.Name.Contains("Outros") Then
                        'Obs.: Para identificar e garantir que o fluxo siga conforme ocorre 
                        'no LostFocus da propriedade Outros, neste caso é feita a alteração
                        'para o fluxo seguir o mesmo encaminhamento necessário
                        maValorCBox(Outros_ComboBox.SelectedIndex) = 0
                    End If
                    Exit For
                End If

            Next

        End If

    End Sub

    Private Sub Campos_DoubleClick(sender As Object, e As EventArgs) Handles _
        Valor_000.DoubleClick, Valor_001.DoubleClick, Valor_002.DoubleClick, Valor_003.DoubleClick, _
        Valor_004.DoubleClick, Outros.DoubleClick

        SomaAdiantamento(GetIndice(sender))

    End Sub

    Private Sub Valor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        Valor_000.KeyDown, Valor_001.KeyDown, Valor_002.KeyDown, Valor_003.KeyDown, _
        Valor_004.KeyDown, Adiantamento.KeyDown, Outros.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter on Valor_000 always tabs. On other boxes it jumps to Encerrar once nothing is
            ' missing, judged by the last computed change.
            If CType(sender, TextBox).Name <> "Valor_000" AndAlso mdTroco >= 0 Then
                Encerrar_Button.Focus()
            Else
                SendKeys.Send("{TAB}")
            End If
        End If

    End Sub

    Private Sub Valor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        Valor_000.KeyPress, Valor_001.KeyPress, Valor_002.KeyPress, Valor_003.KeyPress, _
        Valor_004.KeyPress, Adiantamento.KeyPress, Outros.KeyPress

        Dim kKey As Char = e.KeyChar
        ' "+" folds the advance into this item, but never from the advance box itself.
        If kKey.Equals("+"c) AndAlso Not CType(sender, TextBox).Name.Equals("Adiantamento") Then
            If SomaAdiantamento_CheckBox.Visible Then SomaAdiantamento(GetIndice(sender))
        End If
        SoNumero(e.KeyChar, 1, "")
        SoUmaDecimal(e.KeyChar, CType(sender, TextBox).Text)
        TiraBeep(e)

    End Sub

    Private Sub Valor_TextChanged(sender As Object, e As EventArgs) Handles _
        Valor_000.TextChanged, Valor_001.TextChanged, Valor_002.TextChanged, Valor_003.TextChanged, _
        Valor_004.TextChanged, Adiantamento.TextChanged, Outros.TextChanged

        ' Outros mirrors its text into the slot of the currently selected combo entry, so
        ' switching entries keeps each entry's own value.
        If CType(sender, TextBox).Name.Contains("Outros") Then
            'Caso seja o combo box o controle, armazena na matriz de texto
            maValorCBox(Outros_ComboBox.SelectedIndex) = CToDec(Outros.Text)
        End If
        CalculaTroco()

    End Sub

    Private Sub Valor_MouseDown(sender As Object, e As EventArgs) Handles _
        Valor_000.MouseDown, Valor_001.MouseDown, Valor_002.MouseDown, Valor_003.MouseDown, _
        Valor_004.MouseDown, Outros.MouseDown

        Dim tb As TextBox = CType(sender, TextBox)
        tb.Text = tb.Text.Trim

        If Not tb.Text.Equals(String.Empty) Then    'Seleciona todo o campo para edição
            tb.SelectAll()
        End If

    End Sub

    Private Sub Valor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        Valor_000.Leave, Valor_001.Leave, Valor_002.Leave, Valor_003.Leave, Valor_004.Leave, Outros.Leave

        Dim dMonetario As Decimal = Nothing
        Try
            'Testa se for valor 0
            Dim i_idx As Integer
            dMonetario = CToDec(CType(sender, TextBox).Text)

            'Verifica se há o item foi definido como RETIFICADOR
            i_idx = GetIndice(sender)
            ' Corrective items are always stored negative, whatever sign was typed.
            If aRetificador(i_idx) Then dMonetario = -(Math.Abs(dMonetario))

            If dMonetario <> 0.0 Then
                CType(sender, TextBox).Text = Mascara(dMonetario, 0, True, 0)
            Else
                CType(sender, TextBox).Text = String.Empty
            End If

            ' Verifica se é - DESCONTO
            If aDesconto(i_idx) Then
                ' A discount is capped at the amount due, then taken from the box holding the full
                ' amount.
                If dMonetario > CToDec(TotalReceber_Label.Text) Then
                    dMonetario = CToDec(TotalReceber_Label.Text)
                    CType(sender, TextBox).Text = Mascara(dMonetario, 0, True, 0)
                End If
                SubtraeDesconto(dMonetario, i_idx)
                If CType(sender, TextBox).Name.Equals("Outros") Then CarregaListView()
            End If

        Catch excpt As Exception
            CType(sender, TextBox).Text = String.Empty
        Finally
            ' For Outros the recalculation is done in Outros_LostFocus, after its combo slot is
            ' updated.
            If Not CType(sender, TextBox).Name.Equals("Outros") Then
                CalculaTroco()
                CarregaListView()
            End If
        End Try

        ApresentaBotaoValeTroco(GetIndice(sender))

    End Sub

    Private Sub Outros_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Outros.LostFocus

        Dim indice As Integer = Outros_ComboBox.SelectedIndex

        If indice > -1 Then

            Try             'Testa se há algum valor digitado
                ' Text that cannot be converted leaves 0 in the slot.
                maValorCBox(indice) = CToDec(Outros.Text)
            Catch excpt As Exception
                maValorCBox(indice) = 0
            Finally
                CalculaTroco()
                CarregaListView()
            End Try
        End If

        Application.DoEvents()

    End Sub

#End Region

    Private Sub Adiantamento_LostFocus(sender As Object, e As EventArgs) Handles Adiantamento.LostFocus

        Adiantamento.Text = Mascara(Adiantamento.Text, 0, True, 0)

    End Sub

    Private Sub Outros_ComboBox_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles Outros_ComboBox.DropDownClosed
        Outros.Focus()
    End Sub

    Private Sub Outros_ComboBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Outros_ComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Shows the selected entry's stored value, or blank when it is zero or negative.
    ''' </summary>
    Private Sub Outros_ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Outros_ComboBox.SelectedIndexChanged
        Dim indice As Integer = CType(sender, ComboBox).SelectedIndex
        Try         'Testa se há algum valor digitado
            If indice > -1 AndAlso maValorCBox(indice) > 0 Then
                Outros.Text = Mascara(maValorCBox(indice), 0, True, 0)
            Else
                Outros.Text = String.Empty
            End If
        Catch excpt As Exception
        End Try

        'Verifica se o item é desconto
        If Not mbJaApresCxDesconto Then CampoTaxaDesconto(indice)

    End Sub

    Private Sub CampoTaxaDesconto(index As Integer)
        If index > -1 Then
            index = index + kIdxComboBox
            ApresentaCampoTaxaDesconto(index, 1)
        End If
    End Sub

    Private Sub CarregaListView()

        With ListView1

            ' Clear also removes the columns, so they are rebuilt each time.
            .Clear()
            'Define as propriedades do ListView
            .View = View.Details
            .FullRowSelect = True
            .MultiSelect = False
            .GridLines = True
            .CheckBoxes = False

            .Columns.Add(FirstCharToLower(My.Resources.ALL_TIT_DESCRICAO), 210, HorizontalAlignment.Left)
            .Columns.Add(FirstCharToLower(My.Resources.ALL_TIT_VALOR), 85, HorizontalAlignment.Right)
            .HeaderStyle = ColumnHeaderStyle.None

            IncluiItemsListView()

        End With

    End Sub

    Private Sub IncluiItemsListView()

        Dim s_texto As String, d_valor As Decimal
        Dim d_totalrec As Decimal = 0.0

        For i As Integer = kIniMatriz To miQuantReg - 1
            'Carrega o valor de cada campo
            d_valor = ValordoItem(i)
            If d_valor <> 0 Then
                'Carrega o texto descritivo de cada campo
                If aRetificador(i) Then d_valor = -(Math.Abs(d_valor))
                s_texto = TextodoItem(i)
                IncluiNoListView(s_texto, d_valor, i)
                d_totalrec += d_valor
            End If
        Next i

        'Havendo recebimento, inclui tracejado e montante do total recebido
        If d_totalrec > 0 Then
            ' Separator and total line are added only when the net received is positive. Extra
            ' items are listed and counted here, unlike in ValorTroco.
            IncluiTracosListView(38, 14)
            IncluiNoListView(My.Resources.F25_MSG_TOTAL_RECEBIDO, d_totalrec, 0)
        End If

    End Sub

    Private Sub IncluiNoListView(texto As String, valor As Decimal, i As Integer)

        Dim lvi As New ListViewItem(texto, 0)
        lvi.SubItems.Add(Mascara(valor, 0, False, 0))

        ' Tag holds the item index; the separator and total lines also use 0.
        lvi.Tag = i

        ListView1.Items.Add(lvi)

    End Sub

    Private Sub IncluiTracosListView(QtTracos1 As Integer, QtTracos2 As Integer)

        Dim lvi As New ListViewItem(New String("-"c, QtTracos1), 0)
        lvi.SubItems.Add(New String("-"c, QtTracos2))
        lvi.Tag = 0

        ListView1.Items.Add(lvi)

    End Sub


    Private Sub CalculaTroco()

        mdTroco = ValorTroco()

        ' The label shows the magnitude only, and the caption and colour tell missing from change.
        Troco_Label.Text = Mascara(Math.Abs(mdTroco), 0, False, 0)

        If mdTroco < 0 Then
            Label_Troco.ForeColor = Color.Red
            Troco_Label.ForeColor = Color.Red
            Label_Troco.Text = My.Resources.F25_MSG_FALTA_1.Trim & Space(1) & m_SimboloMoeda

        ElseIf mdTroco > 0 Then
            Label_Troco.ForeColor = Color.FromArgb(0, 64, 0)
            Troco_Label.ForeColor = Color.FromArgb(0, 64, 0)
            Label_Troco.Text = My.Resources.F25_MSG_TROCO_1.Trim & Space(1) & m_SimboloMoeda

        ElseIf mdTroco = 0 Then
            Label_Troco.ForeColor = Color.Navy
            Troco_Label.ForeColor = Color.Navy
            Label_Troco.Text = My.Resources.F25_MSG_PODE_ENCERRAR.Trim
            Troco_Label.Text = "0"

        End If

        SomaAdiantCheckBoxVisivel()

        Transfere_Button.Visible = mdTroco < 0
        ' Closing is allowed only when there is something to receive and nothing is missing.
        Encerrar_Button.Enabled = m_TotalReceber > 0 AndAlso mdTroco >= 0

    End Sub

    'Retorna o valor do Troco gerado devido ao recebimento superior ao total de itens da Comanda
    Private Function ValorTroco() As Decimal

        ' Received total = advance box + every non-extra item, with corrective items counted
        ' negative. Change = received - due. Example: due 100, advance 20, Valor_000 90 gives 110
        ' received and change 10. A negative result is the amount still missing.
        Dim d_Troco As Decimal = 0.0

        Dim d_Valor As Decimal = 0.0
        'Soma o adiantamento informado na tela + valores recebidos
        mdTotalRecebido = CToDec(Adiantamento.Text)
        'Permite o ajuste de vários valores para encerramento da conta
        For i As Integer = kIniMatriz To miQuantReg - 1
            'Apenas valores que não forem conta extra não serão somados
            If Not aExtraConta(i) Then
                d_Valor = ValordoItem(i)
                'Negativa o valor que foi definido como retificador
                If aRetificador(i) Then d_Valor = -(Math.Abs(d_Valor))
                mdTotalRecebido += d_Valor
            End If
        Next i
        'Calcula o valor do troco
        d_Troco = mdTotalRecebido - m_TotalReceber

        Return d_Troco

    End Function

    ''' <summary>
    ''' Value boxes carry their item index 0-4 in Tag. Outros carries 5, and its index becomes 5
    ''' plus the selected combo entry. A Tag that is not numeric gives -1.
    ''' </summary>
    Private Function GetIndice(sender As Object) As Integer

        Dim i_idx As Integer = -1

        Try
            i_idx = CInt(CType(sender, TextBox).Tag)
        Catch excpt As Exception
        Finally
            If i_idx = kIdxComboBox Then    '5 - Identificação de que o controle é a caixa de opções
                i_idx = Outros_ComboBox.SelectedIndex + 5
            End If
        End Try

        Return i_idx

    End Function

    'Retorna o valor do controle (campo) indicado
    Private Function ValordoItem(idx As Integer) As Decimal

        Dim d_Valor As Decimal = 0.0

        Try
            ' Indices 0-4 map to the Valor_000..Valor_004 boxes, and 5 upward to combo slot idx -
            ' 5. The same mapping holds in ValordoItemTag, AtribuirValorItem, TextodoItem and
            ' FocoNoItem.
            If idx > 4 Then
                idx -= 5
                d_Valor = maValorCBox(idx)
            Else
                For Each ctrl As Control In GroupBox1.Controls
                    If TypeOf ctrl Is TextBox AndAlso _
                        ctrl.Name.Equals("Valor_" & idx.ToString("000")) Then   'Named Valor_
                        d_Valor = CToDec(ctrl.Text)
                    End If
                Next
            End If

        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "frmEncerramentoConta.ValordoItem")
        End Try

        Return d_Valor

    End Function

    Private Function ValordoItemTag(ByVal idx As Integer) As Decimal

        Dim d_Valor As Decimal = 0.0

        If idx > 4 Then
            idx -= 5
            d_Valor = maValorCBoxTag(idx)
        Else
            d_Valor = CToDec(maValorTag(idx))
        End If

        Return d_Valor

    End Function

    'Coloca um valor no controle indicado
    Private Sub AtribuirValorItem(idx As Integer, Valor As Decimal)

        Dim sValor As String = Mascara(Valor, 0, True, 0)

        If idx > 4 Then
            idx -= 5
            ' The selected entry must be set first: SelectedIndexChanged rewrites Outros from the
            ' old slot, and Outros.TextChanged writes back into the selected slot, so the final
            ' text lands in slot idx.
            Outros_ComboBox.SelectedIndex = idx
            maValorCBox(idx) = Valor
            Outros.Text = sValor
        Else
            For Each ctrl As Control In GroupBox1.Controls
                If TypeOf ctrl Is TextBox AndAlso _
                    ctrl.Name.Equals("Valor_" & idx.ToString("000")) Then   'Named Valor_
                    ctrl.Text = sValor
                End If
            Next
        End If

    End Sub

    'Retorna o texto do controle (Produto) indicado
    Private Function TextodoItem(idx As Integer) As String

        Dim sTexto As String = String.Empty

        If idx > 4 Then
            idx -= 5
            sTexto = maTextoCBox(idx)
        Else
            For Each ctrl As Control In GroupBox1.Controls
                If TypeOf ctrl Is Label AndAlso ctrl.Name.Equals("Item_" & idx.ToString("000")) Then  'Named Item_
                    sTexto = ctrl.Text
                End If
            Next
        End If

        Return sTexto

    End Function

    'Coloca o foco no próximo campo (item) para recebimento
    Private Sub FocoNoItem(idx As Integer)

        If idx > 4 Then
            Outros.Focus()
        Else
            For Each ctrl As Control In GroupBox1.Controls
                If TypeOf ctrl Is TextBox AndAlso ctrl.Name.Equals("Valor_" & idx.ToString("000")) Then  'Named Valor_
                    ctrl.Focus()    'Coloca o foco no próximo campo
                End If
            Next
        End If

    End Sub

#Region "Botões - Encerrar e Cancelar"

    Private Sub Encerrar_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Encerrar_Button.Click
        Confere_Encerramento()
    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click

        VerSeResgateoAdiantamento()

        ' Whatever is in the advance box at cancel time is written to Contas.Adiantamento.
        SalvaAdiantamento()     'Salva o valor em Adiantamento

        Me.DialogResult = Windows.Forms.DialogResult.Cancel     'Fecha o form
        Me.Close()

    End Sub

    ''' <summary>
    ''' On cancel, an advance that was folded into an item this session is restored to the box, so
    ''' SalvaAdiantamento does not write 0 over the account's advance.
    ''' </summary>
    Private Sub VerSeResgateoAdiantamento()
        If CToDec(Adiantamento.Tag) > 0 Then
            If CToDec(Adiantamento.Text) = 0 Then Adiantamento.Text = Adiantamento.Tag.ToString
        End If
    End Sub

#End Region

    Private Sub Confere_Encerramento()

        If DadosOk() Then

            Dim frmEncContaclass As New EncerramentoConta(aSomarNoCaixa)

            frmEncContaclass.Conexao = m_cn
            frmEncContaclass.Origem = mi_Origem
            frmEncContaclass.TotalReceber = m_TotalReceber
            frmEncContaclass.NumeroCupom = m_NumeroCupom
            frmEncContaclass.NomeConta = m_NomeConta
            frmEncContaclass.Id_Conta = m_IdConta
            frmEncContaclass.Id_Garcom = m_IdGarcom
            frmEncContaclass.Id_Comanda = m_IdComanda
            frmEncContaclass.TaxaServico = m_TaxaServico

            frmEncContaclass.QuantItensCaixa = miQuantReg
            frmEncContaclass.Id_ItensCaixa = aIdItem

            ' Values passed for closing come from the Tag snapshot taken in DadosOk, so item 0
            ' already has the change removed.
            Dim aValores() As Decimal = Nothing
            For i_idx = kIniMatriz To miQuantReg - 1
                ReDim Preserve aValores(i_idx)
                aValores(i_idx) = ValordoItemTag(i_idx)
            Next
            frmEncContaclass.Valores = aValores

            frmEncContaclass.EncerraConta()

            If mi_Origem = OrigemFechamentoConta.FechamentoConta Then
                MessageBox.Show(My.Resources.F25_MSG_RECEB_REGISTRADO.Trim, My.Resources.F25_TIT_CAIXA.Trim)
            Else
                MessageBox.Show(My.Resources.F25_MSG_CONTA_ENCERRADA.Trim, My.Resources.F25_TIT_ENCERRAMENTO)
            End If
            ' Zeroed before closing, so a later read of TotalReceber gives 0 after a successful
            ' close.
            m_TotalReceber = 0
            FechaFormulario(Windows.Forms.DialogResult.OK)

        End If

    End Sub

    Private Sub FechaFormulario(ByVal dialogo As System.Windows.Forms.DialogResult)
        Me.DialogResult = dialogo
        Me.Close()
    End Sub

    'Verifica se os dados foram informados conforme o solicitado
    Private Function DadosOk() As Boolean

        Dim b_retorno As Boolean = False

        Dim d_Valor_000 As Decimal = CToDec(Valor_000.Text)
        ' Snapshots the box texts into maValorTag and maValorCBoxTag. Closing, the summary filter
        ' and the debits' siblings read these snapshots through ValordoItemTag, so the item 0
        ' adjustment below only affects what is recorded, not what the box shows.
        TransfereValoresParaTag()

        Dim s_Mens As String = String.Empty

        ' With positive change and no change voucher printed, the change is taken out of item 0
        ' instead of being handed back on top of it. Example: total 80, Valor_000 100, change 20;
        ' since 100 - 20 = 80, item 0 is recorded as 80 and the change line shows 20. mdTroco is
        ' the value from the last CalculaTroco and is not recomputed here.
        If mdTroco > 0 AndAlso Not mbImprimiuValeTroco Then
            'Trata a opção VALE TROCO
            'Caso esteja Trocando, Não ajusta o primeiro campo (Valor_000) com a diferença a menos
            If (d_Valor_000 - mdTroco) = m_TotalReceber Then
                'Ajusta para o valor a receber 
                maValorTag(0) = d_Valor_000 - mdTroco
                Label_Troco.Text = _
                    My.Resources.F25_MSG_TROCO.Trim & Space(1) & m_SimboloMoeda & ":  " & Mascara(mdTroco, 0, False, 0)
                Return RotinaFinalDadosOK(b_retorno)

            ElseIf CToDec(Adiantamento.Text) > 0 Then  'Adiantamento informado deve ser somado
                s_Mens = My.Resources.F25_MSG_SOMAR_ADIANTAMENTO.Trim
                MessageBox.Show(s_Mens, My.Resources.ALL_TIT_ERRO, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Adiantamento.Focus()

            ElseIf (d_Valor_000 - mdTroco) < 0 AndAlso _
                Math.Abs(d_Valor_000 - mdTroco) > mdLimiteTrocoNegativo Then
                'Apresenta mensagem de permissão de troco negativo
                s_Mens = String.Format(My.Resources.F25_MSG_PERMISSAO_TROCO.Trim, _
                                       Mascara(mdLimiteTrocoNegativo, 0, True, 0))
                MessageBox.Show(s_Mens, "Troco indevido", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Encerrar_Button.Focus()

            Else 'Trocando valor com mais de 1 Real (segurança)
                ' Reached when removing the change from item 0 leaves at most
                ' mdLimiteTrocoNegativo below zero. Example: limit 10, total 50, Valor_000 2,
                ' Valor_001 55, change 7; item 0 is recorded as -5. With limit 1 the same entry is
                ' refused with the permission message above.
                maValorTag(0) = d_Valor_000 - mdTroco
                MensStatusBar(My.Resources.F25_MSG_AJUSTADO_VALOR.Trim & Space(1) & m_NomeConta)
                Return RotinaFinalDadosOK(b_retorno)
            End If

        Else

            ' With a printed change voucher the change is not taken out of item 0, so the values
            ' close as entered, provided the total covers the amount due and no advance is left
            ' unsummed.
            If mdTotalRecebido = 0 Then
                MessageBox.Show(My.Resources.F25_MSG_FALTA_INFOR_VR_REC.Trim, My.Resources.ALL_TIT_ERRO, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Valor_000.Focus()

            ElseIf (mdTotalRecebido - m_TotalReceber) < 0 Then     'Negativo
                s_Mens = My.Resources.F25_MSG_TOTAL_REC_NAO_FECHA.Trim
                MessageBox.Show(s_Mens, My.Resources.ALL_TIT_ERRO, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Valor_000.Focus()

            ElseIf CToDec(Adiantamento.Text) > 0 Then  'Adiantamento informado deve ser somado
                s_Mens = My.Resources.F25_MSG_SOMAR_ADIANTAMENTO.Trim
                MessageBox.Show(s_Mens, My.Resources.ALL_TIT_ERRO, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Adiantamento.Focus()

            Else
                b_retorno = RotinaFinalDadosOK(b_retorno)
            End If

        End If

        Return b_retorno

    End Function

    Private Function RotinaFinalDadosOK(Retorno As Boolean) As Boolean

        If mbApresResumoReceb Then
            Retorno = ApresentaResumoRecebimento()
        Else
            Retorno = True
        End If

        If Retorno Then

            'Grava o débito em Conta Corrente, caso haja
            For i_ida As Integer = 1 To miQuantReg - 1

                Dim d_Valor As Decimal = ValordoItem(i_ida)

                ' mbItemDebitado keeps a repeated Encerrar click from debiting an item twice. If a
                ' later item fails, the result is False and the account is not closed, but earlier
                ' debits stay recorded and are skipped on the next try.
                If aCCorrente(i_ida) AndAlso d_Valor > 0 AndAlso Not mbItemDebitado(i_ida) Then
                    ' A numeric client code is first debited directly in Clientes/ContaCorrente.
                    ' If that fails, it falls back to the debit dialog in DebitaContaCorrente.
                    If IsNumeric(aCod_Cliente(i_ida)) Then
                        mbItemDebitado(i_ida) = DebitaClienteCC(m_cn, aCod_Cliente(i_ida), d_Valor)
                        ' Se não debitou em Clientes, tenta debitar em CC de Certo Cliente cadastrado em
                        ' ContasClientes. Obs.: Necessário ajuste em CCorrente!!!!!!!!!!!  
                        If Not mbItemDebitado(i_ida) Then mbItemDebitado(i_ida) = DebitaContaCorrente(d_Valor, i_ida)
                    Else
                        mbItemDebitado(i_ida) = DebitaContaCorrente(d_Valor, i_ida)
                    End If
                    ' One failed debit makes the whole check fail, while the loop still tries the
                    ' remaining items.
                    Retorno = Retorno And mbItemDebitado(i_ida)
                End If

            Next i_ida

        End If
        Return Retorno

    End Function

    Private Sub TransfereValoresParaTag()

        For Each ctrl As Control In GroupBox1.Controls
            If TypeOf ctrl Is TextBox AndAlso ctrl.Name.Contains("Valor_") Then
                ' Only boxes named Valor_ are copied, by their Tag index 0-4. Outros is covered by
                ' the combo arrays.
                maValorTag(CInt(ctrl.Tag)) = ctrl.Text
            End If
        Next

        ' With no combo entries the arrays are Nothing, and the empty Catch skips the copy.
        Try
            For i_idx As Integer = 0 To maValorCBox.Length - 1
                maValorCBoxTag(i_idx) = maValorCBox(i_idx)
            Next
        Catch excpt As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Seeds the cash balance table with row Id 1, null dates where those columns exist, and zero
    ''' in Soma and in every column whose name contains "Valor".
    ''' </summary>
    Private Sub IncluiRegSaldoCaixa(ByRef dt As DataTable)
        'Registros para início do caixa
        Dim dr_nova As DataRow = dt.NewRow
        dr_nova("Id") = 1
        Try
            dr_nova("UltimaRetirada") = DBNull.Value
            dr_nova("PrimeiroMovimento") = DBNull.Value
            dr_nova("UltimoMovimento") = DBNull.Value
        Catch excpt As Exception
        End Try
        dr_nova("Soma") = 0
        For Each dc As DataColumn In dt.Columns
            If dc.ColumnName.Contains("Valor") Then
                dr_nova(dc.ColumnName) = 0
            End If
        Next
        dt.Rows.Add(dr_nova)
    End Sub

#Region "Encerramento da conta"

    'Debita o valor Informado na Conta Corrente
    Private Function DebitaContaCorrente(ValorCC As Decimal, Idx As Integer) As Boolean

        ' Static, so it keeps its values between calls on this form instance. It is sized from
        ' miQuantReg at the first call only, and per item it holds the item value minus the
        ' balance the debit dialog returned.
        Static maSaldoDebCC() As Decimal = New Decimal(miQuantReg - 1) {}

        ' Only the part not yet covered by an earlier debit is asked for. Example: item 100 with
        ' 70 stored from a previous call opens the dialog for 30.
        Dim dSaldoCC As Decimal = ValorCC - maSaldoDebCC(Idx)
        Try
            'Debita o valor na Conta Corrente (tela)
            If dSaldoCC > 0 Then 'Possui saldo na Conta para Debitar
                Dim obj As New frmDebitoCliente
                'Abre o formulário de Débito do cliente
                If mi_Origem = OrigemFechamentoConta.ContaCorrente OrElse mi_Origem = OrigemFechamentoConta.FluxoCaixa Then
                    ' The client is preselected only when the form was opened from the running
                    ' account or cash flow screens.
                    obj.Id_Cliente() = m_IdConta       'Vem da tela de "Dados dos Clientes"
                End If
                obj.TotalDebito() = dSaldoCC        'Saldo a ser Debitado da Conta Corrente, envia
                obj.Id_Conta() = m_IdConta          'Identif. da Conta (Cliente ou comanda)
                obj.Numero_Cupom() = m_NumeroCupom   'Número do cupom 
                obj.ShowDialog(Me)
                Dim dSaldoDeb As Decimal = obj.SaldoDebito
                obj.Dispose()

                'Faz o cálculo do valor que sobrou da Conta Corrente
                maSaldoDebCC(Idx) = ValorCC - dSaldoDeb
                ' From here on dSaldoCC is the balance the dialog reports as still undebited,
                ' rounded to cents.
                dSaldoCC = Math.Round(dSaldoDeb, 2)

            ElseIf dSaldoCC < -1 Then 'Valor já Debitado, possui saldo em caso de nova acentuação
                ' A negative difference below -1 means the item is now smaller than what was
                ' already debited. Example: 70 stored, item changed to 50, -20. Answering Yes
                ' accepts it as settled; No leaves -20 and the item fails.
                Dim s_Mens, s_Mens1 As String
                s_Mens = My.Resources.F25_MSG_CONTA_CORRENTE_ALTERADO
                s_Mens1 = My.Resources.F25_MSG_TOTAL_DEBITADO.Trim & Space(1) & Mascara(maSaldoDebCC(Idx), 0, True, 0)
                If MessageBox.Show(s_Mens, s_Mens1, MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    s_Mens = My.Resources.F25_MSG_AJUSTAR_CC_VR_CORRETO
                    s_Mens1 = My.Resources.F25_TIT_CONTA_CORRENTE
                    MessageBox.Show(s_Mens, s_Mens1, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    dSaldoCC = 0
                End If
            End If

            'Testa se o valor foi totalmente Debitado em Conta
            If Convert.ToDouble(dSaldoCC) > 0.99 Then
                'Conta não debitada, enviar mensagem ao usuário
                Dim s_Mens, s_Mens1 As String
                s_Mens = My.Resources.F25_MSG_FALTA_DEBITAR_CONTA_CORRENTE
                s_Mens1 = My.Resources.F25_MSG_CC_FALTA.Trim & Space(1) & Mascara(dSaldoCC, 0, True, 0)
                MessageBox.Show(s_Mens, s_Mens1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "frmEncerramentoConta.DebitaContaCorrente")
        End Try

        ' An item counts as debited only when the leftover lies strictly between -1 and 1.
        ' Example: 0.40 left passes, 30 left fails.
        If dSaldoCC >= 1 OrElse dSaldoCC <= -1 Then
            Return False
        Else
            Return True
        End If

    End Function

    'Debita valor na Conta de Clientes identificado
    Private Function DebitaClienteCC(cn As OleDbConnection, Cod_Cliente As String, Valor As Decimal) As Boolean

        ' Returns False when no client has this code, so the caller can fall back to the debit
        ' dialog. It returns True once the row is saved and the balances are recalculated, even if
        ' a later step raises.
        Dim b_regGravado As Boolean = False

        'Verifica se há algum Cod_Cliente correspondente nos clientes cadastrados
        Dim strSQL As String = "SELECT Id_Cliente, Nome FROM Clientes WHERE Codigo = @Codigo"
        Try
            Dim dt_Clientes As DataTable = GetDataTable(cn, strSQL, "@Codigo", Cod_Cliente)
            If dt_Clientes.Rows.Count > 0 Then
                'Obtém o identificador e o Nome do Cliente
                Dim dr As DataRow = dt_Clientes.Rows(0)
                Dim s_NomeCliente As String = dr.Field(Of String)("Nome")
                Dim i_Id_Cliente As Integer = dr.Field(Of Integer)("Id_Cliente")
                dt_Clientes.Clear()

                'Carrega a estrutura de ContaCorrente, sem registros, para receber a inclusão
                strSQL = "SELECT * FROM ContaCorrente WHERE 0"
                ' "WHERE 0" returns no rows and only brings the ContaCorrente column layout for
                ' the new row.
                dt_Clientes = GetDataTable(cn, strSQL)

                'Incluindo o novo registro de conta Corrente
                dr = dt_Clientes.NewRow
                dr.Item("Id_Cliente") = i_Id_Cliente    'Identificador do cliente
                dr.Item("Data") = Today                 'Data para determinar o vencimento
                ' The coupon number is padded to four digits, 7 becoming "0007". With no coupon
                ' (0) an empty string goes into the history text.
                dr.Item("Historico") = String.Format(My.Resources.F24_HIST_DEBITO_EM_CONTA, _
                    IIf(m_NumeroCupom > 0, m_NumeroCupom.ToString("0000"), String.Empty))
                dr.Item("Valor") = Valor                'Valor devido no momento
                dr.Item("Saldo") = 0                    'Débito total, sem pagamentos ainda efetuados
                dt_Clientes.Rows.Add(dr)

                Dim s_CampoId() As String = {"Id"}     'Determina o nome do campo chave
                SalvaDados.SalvaDataTable(cn, dt_Clientes, "ContaCorrente", Nothing, s_CampoId, s_CampoId)
                AtualizaSaldoCC(cn, dt_Clientes)    'Atualiza os saldos de todas as Contas Corrente (métódo lento / necessário revisar)

                dt_Clientes.Dispose()
                b_regGravado = True

                'Atualiza na tabela de parâmetros a atualização do saldo de conta corrente (atualiza saldo de cliente apenas quando pedido)
                strSQL = "UPDATE Parametros SET AtualizarSaldoCC = False WHERE Id = 1"
                ' Run after AtualizaSaldoCC has already recalculated the balances in this call.
                ExecutaSQL(cn, strSQL)

                Dim s_Mens As String = My.Resources.F25_DEBITADO_AO_CLIENTE.Trim & _
                    Space(1) & s_NomeCliente & " - " & m_SimboloMoeda & " " & Mascara(Valor, 0, True, 0)
                MensStatusBar(s_Mens)
                MessageBox.Show(s_Mens, My.Resources.F25_TIT_CONTA_CORRENTE, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim s_Mens As String = String.Format( _
                    My.Resources.F25_CLIENTE_NAO_CADASTRADO, Cod_Cliente, vbCrLf)
                MessageBox.Show(s_Mens, My.Resources.F25_TIT_CONTA_CORRENTE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "frmEncerramentoConta.DebitaClienteCC")
        End Try

        Return b_regGravado

    End Function

    'Utiliza os dados da tabela Comanda, da Conta selecionada, e calcula o valor para o Garçom
    Private Sub CreditaGarçon(cn As OleDbConnection, Id_Conta As Integer, DataAgora As Date, Id_Comanda As Integer)

        'Seleciona os dados para crédito do garçon
        Try
            ' Service fee per waiter is the sum of Quantidade * Preco * TaxaServico / 100 over the
            ' account's Comanda rows. Rows with Controle '*' are left out.
            Dim dt_garcom As DataTable
            Dim strSQL As String = "SELECT Id_Garcom, SUM(Quantidade * Preco) AS Total," & _
                " SUM((Quantidade * Preco * TaxaServico)/100) AS Valor FROM Comanda WHERE" & _
                " (Controle <> '*' AND Id_Conta = @Id_Conta) GROUP BY Id_Garcom"
            dt_garcom = GetDataTable(cn, strSQL, "@Id_Conta", Id_Conta)
            strSQL = "SELECT * FROM TaxaServico WHERE 0"       'Obs.: NÃO DESCARREGAR. CARREGANDO 
            Dim dt_taxas As DataTable = GetDataTable(cn, strSQL)     'SEM REGISTROS, PARA RECEBER INCLUSÕES

            Dim d_TaxaServico As Decimal = m_TaxaServico 'Valor da Taxa fornecida pela tela anterior
            Dim d_TaxaDisponivel As Decimal = 0.0
            For Each dr As DataRow In dt_garcom.Rows
                d_TaxaDisponivel = Math.Round(CToDec(dr.Item("Valor")), 2)      'Obtém o valor
                If d_TaxaDisponivel > 0 Then
                    Dim dr_nova As DataRow = dt_taxas.NewRow    'Lança incremento
                    dr_nova.Item("Id_Garcom") = dr.Item("Id_Garcom")
                    dr_nova.Item("Data") = DataStr(DataAgora, True, False, False)
                    dr_nova.Item("Id_Conta") = Id_Conta

                    ' The fee given by the calling screen is shared out in query order. Example:
                    ' fee 15, waiter A 10, waiter B 8: A gets 10, B the remaining 5, and any
                    ' further waiter gets 0 but still gets a row.
                    If d_TaxaServico >= d_TaxaDisponivel Then
                        dr_nova.Item("Valor") = d_TaxaDisponivel    'Debita todo o valor
                    ElseIf d_TaxaServico > 0 Then
                        dr_nova.Item("Valor") = d_TaxaServico   'Resíduo de valor (menor parcela)
                    Else
                        dr_nova.Item("Valor") = 0
                    End If

                    dr_nova.Item("Total") = Math.Round(CToDec(dr.Item("Total")), 2)
                    dr_nova.Item("Id_Comanda") = Id_Comanda

                    dt_taxas.Rows.Add(dr_nova)

                    ' Subtracts the full available amount, not the amount credited, so the
                    ' remainder can go negative and later waiters fall into the 0 branch.
                    d_TaxaServico -= d_TaxaDisponivel   'Desconta o valor já acumulado
                End If
            Next
            Dim s_CampoId() As String = {"Id"}     'Determina o nome do campo chave
            SalvaDados.SalvaDataTable(cn, dt_taxas, "TaxaServico", Nothing, s_CampoId, s_CampoId)

            dt_garcom.Dispose()
            dt_taxas.Dispose()

        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "frmEncerramentoConta.CreditaGarçon")
        End Try

    End Sub

    '    Utiliza os dados da tabela Comanda, da Cota selecionada, e abaixa o estoque
    Private Sub BaixaEstoque(cn As OleDbConnection, Id_Conta As Integer)

        ' Reads the account's Comanda rows, so it only has effect while they exist, before
        ' EncerramentoConta moves and deletes them. Only products marked ControlarEstoque are
        ' lowered, and Controle '*' rows are not counted.
        Try
            'Seleciona os dados do Estoque
            Dim dt_produto As DataTable
            Dim strSQL As String = "SELECT Id_Produto, SUM(Quantidade) AS QuantProd FROM" & _
                " Comanda WHERE (Controle <> '*' AND Id_Conta = @Id_Conta)" & _
                " GROUP BY Id_Produto"
            dt_produto = GetDataTable(cn, strSQL, "@Id_Conta", Id_Conta)
            dt_produto.PrimaryKey = New DataColumn() {dt_produto.Columns("Id_Produto")}

            'Seleciona os produtos com quantidade no estoque
            strSQL = "SELECT Id_Produto, Estoque FROM Produtos WHERE ControlarEstoque AND Id_Produto IN" & _
                " (Select Distinct Id_Produto From Comanda" & _
                " Where Controle <> '*' And Id_Conta = @Id_Conta)"
            Dim dt_estoque As DataTable = GetDataTable(cn, strSQL, "@Id_Conta", Id_Conta)
            dt_estoque.PrimaryKey = New DataColumn() {dt_estoque.Columns("Id_Produto")}

            Dim itensActual As Integer = -1

            For Each dr_estoq As DataRow In dt_estoque.Rows
                itensActual = FindInPrimaryKeyColumn(dt_produto, dr_estoq.Field(Of Integer)("Id_Produto"))
                If itensActual > -1 Then
                    dr_estoq.Item("Estoque") = dr_estoq.Field(Of Double)("Estoque") - _
                        dt_produto.Rows(itensActual).Field(Of Double)("QuantProd")
                End If
            Next
            SalvaDados.SalvaDataTable(cn, dt_estoque, "Produtos", Nothing, Nothing, Nothing)
            dt_produto.Dispose()
            dt_estoque.Dispose()

        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "frmEncerramentoConta.BaixaEstoque")
        End Try

    End Sub

    Private Sub EncerramentoConta(cn As OleDbConnection)
        Cursor.Current = Cursors.WaitCursor

        'Em itens de Comanda por número de Id_Conta (existente)
        Try
            'Transfere os registros de comanda para ComandaFechada
            Dim strSQL As String = _
                "INSERT INTO ComandaFechada" & _
                " (Id_Comanda, Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data, Id_Garcom," & _
                " NumeroPedido, TaxaServico, DataEncerramento, NumeroCupom, Id_Usuario, Id_Computador)" & _
                " SELECT @Id_Comanda, Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data," & _
                " Id_Garcom, NumeroPedido, TaxaServico, Now, @NumeroCupom, Id_Usuario, Id_Computador" & _
                " FROM Comanda WHERE Id_Conta = @Id_Conta"
            ' The copy must run before the DELETE below, or the tab's orders would be lost. All
            ' rows are copied, including Controle '*' ones, stamped with Now, the comanda id and
            ' the coupon number.
            ExecutaSQL(cn, strSQL, "@Id_Comanda", m_IdComanda, "@NumeroCupom", m_NumeroCupom, "@Id_Conta", m_IdConta)

            'Exclui os registros da tabela Comanda
            strSQL = "DELETE FROM Comanda WHERE Id_Conta = @Id_Conta"
            ExecutaSQL(cn, strSQL, "@Id_Conta", m_IdConta)

            'Atualiza a tabela de contas fechando-a (FechaConta, com valor -1 ou True na fase de tranferência dos registros) 
            strSQL = "UPDATE Contas SET Aberta = 0, Impressa = 0, NumeroCupom = 0, FecharConta = 0," & _
                " QuantPessoas = 1, Ocupante = '', Adiantamento = 0, DataIniMov = Null"

            Dim sNovoNomeConta As String = Nothing

            'Determina a desativação automática das contas comuns (acima de certa quantia)
            ' Só desativa contas comuns se não forem contas de clientes nem contas de fluxo de caixa
            Select Case mi_Origem
                ' Running account and cash flow accounts are always deactivated on closing. The
                ' other accounts are deactivated only when the setting is on and their id is above
                ' miLimiteDesativarCtas.
                Case OrigemFechamentoConta.ContaCorrente, OrigemFechamentoConta.FluxoCaixa
                    strSQL += ", Desativada = True"
                Case Else
                    If mbDesativarCtaNoEncerramento AndAlso m_IdConta > miLimiteDesativarCtas Then
                        strSQL += ", Desativada = True" 'Desativa a conta
                        If mbAlterarNomeCtaDesativada Then
                            'Gera novo nome para a conta desativada
                            sNovoNomeConta = NovoNomeConta(msNomeCtaDesativada, m_IdConta)
                            strSQL += ", Nome = @Nome"
                        End If
                    End If
            End Select

            strSQL += " WHERE Id_Conta = @Id_Conta"
            ' The @Nome parameter is passed only when the name clause was appended, keeping the
            ' parameter list in the same order as the placeholders.
            If sNovoNomeConta Is Nothing Then
                ExecutaSQL(cn, strSQL, "@Id_Conta", m_IdConta)
            Else
                ExecutaSQL(cn, strSQL, "@Nome", sNovoNomeConta, "@Id_Conta", m_IdConta)
            End If

            ' Ids above 200000 are treated as client ids here. The client's last movement date is
            ' updated under the same id.
            If m_IdConta > 200000 Then     'Facilitar o expurgo do cadastro de clientes ao encerramento
                strSQL = "UPDATE Clientes SET DataUltMov = @DataUltMov WHERE Id_Cliente = @Id_Cliente"
                ExecutaSQL(cn, strSQL, "@DataUltMov", Date.Now, "@Id_Cliente", m_IdConta)
            End If

            Dim myReader As OleDbDataReader = Nothing
            ' The purge check runs only on days 10, 20 and 30. It runs only while
            ' CtrleExclRegistrosOld is false, and every other closing resets that flag to 0, so
            ' the purge can happen again on the next such day.
            If Today.Day Mod 10 = 0 Then        'Múltiplos de 10 (Dias 10, 20 e 30)
                strSQL = "SELECT CtrleExclRegistrosOld FROM Parametros WHERE Id = 1"
                myReader = GetDataReader(cn, strSQL)
                Dim b_TrocarRegistros As Boolean = False
                Try
                    If myReader.Read Then
                        b_TrocarRegistros = Not CBool(myReader("CtrleExclRegistrosOld"))
                    End If

                Catch excpt As Exception

                Finally
                    myReader.Close()
                End Try

                If b_TrocarRegistros Then
                    'Limpa a tabela de excluidos antes de incluir mais.
                    TransfRegCmdExcluidos(cn, 0)

                    'Exclui os registros da Comanda da tabela ComandaFechada dos dois meses anteriores
                    ExcluiRegistrosAntigos(cn, m_IdComanda, False)
                End If
            Else            'Atualiza o campo CtrleExclRegistrosOld 
                strSQL = "UPDATE Parametros SET CtrleExclRegistrosOld = 0 WHERE Id = 1"
                ExecutaSQL(cn, strSQL)
            End If

        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "frmEncerramentoConta.EncerramentoConta")
        End Try

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Everything from the first to the last '#' becomes a numeric format for the id, and text
    ''' after the last '#' is dropped. Example: "conta ###" with id 57 gives "conta  57", with two
    ''' spaces. With no '#' the id is appended with format "##". Errors return the trimmed input.
    ''' </summary>
    Private Function NovoNomeConta(novonome As String, idconta As Integer) As String

        Try
            novonome = novonome.Trim
            Dim iIndice As Integer = novonome.IndexOf("#"c)    'Pode haver 1 ou mais caracteres "#"
            If iIndice > -1 Then
                Dim iTamanho As Integer = novonome.LastIndexOf("#"c) + 1 - iIndice
                Dim sFormat As String = novonome.Substring(iIndice, iTamanho)
                novonome = novonome.Substring(0, iIndice) + " " + idconta.ToString(sFormat)
            Else            'Uma conta comanda
                novonome += " " + idconta.ToString("##")
            End If
        Catch excpt As Exception
        End Try

        Return novonome

    End Function

#End Region

#Region "Gerar / imprimir vale troco"

    ''' <summary>
    ''' The print button appears only while there is change, no voucher has been issued yet, and the
    ''' item just left is a change voucher item with a positive value. With no change, or a voucher
    ''' already issued, it is hidden.
    ''' </summary>
    Private Sub ApresentaBotaoValeTroco(idx As Integer)

        If mdTroco > 0 AndAlso mdValeTrocoEmitido = 0 Then
            If aValeTroco(idx) AndAlso ValordoItem(idx) > 0 Then
                ImprimeValeTroco_Button.Visible = True
                ImprimeValeTroco_Button.BringToFront()
                ImprimeValeTroco_Button.Focus()
            End If
        Else
            ImprimeValeTroco_Button.Visible = False
        End If

    End Sub

    Private Sub ImprimeValeTroco_Button_Click() Handles ImprimeValeTroco_Button.Click
        Dim s_mens As String = My.Resources.F25_MSG_CONF_IMPRES_VALE_TROCO
        s_mens = String.Format(s_mens, m_SimboloMoeda, Troco_Label.Text.Trim)
        If MessageBox.Show(s_mens, My.Resources.ALL_TIT_VALE_TROCO, _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

            Dim obj As New Relatorios
            mbImprimiuValeTroco = obj.ImprimeValeTroco(mdTroco)
            obj = Nothing
            If mbImprimiuValeTroco Then
                ' Recording the issued amount stops the button from coming back. In DadosOk the
                ' printed voucher keeps the change from being taken out of item 0.
                mdValeTrocoEmitido = mdTroco
                ImprimeValeTroco_Button.Visible = False
            End If
        End If
    End Sub

#End Region

#Region "Soma de adiantamento"

    Private Sub SomaAdiantamento_CheckBox_Click(sender As Object, e As EventArgs) Handles SomaAdiantamento_CheckBox.Click

        Adiantamento.Enabled = Not SomaAdiantamento_CheckBox.Checked
        If SomaAdiantamento_CheckBox.Checked Then
            Valor_000.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Folds the advance into the chosen item, only when the checkbox is visible and checked and an
    ''' advance exists. Example: advance 30 and item 70 give item 100 and an empty advance box.
    ''' Extra and corrective items are refused, because they are not summed or are negated.
    ''' </summary>
    Private Sub SomaAdiantamento(idx As Integer)

        If SomaAdiantamento_CheckBox.Visible AndAlso SomaAdiantamento_CheckBox.Checked AndAlso _
            CToDec(Adiantamento.Text) > 0 Then
            If aExtraConta(idx) OrElse aRetificador(idx) Then
                MessageBox.Show("Item de caixa inválido para informar o valor do adiantamento!", _
                            "Erro", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' The advance text is kept in the Tag before clearing, so cancelling can put it
                ' back through VerSeResgateoAdiantamento.
                Adiantamento.Tag = Adiantamento.Text.Trim
                Dim Valor As Decimal = ValordoItem(idx) + CToDec(Adiantamento.Text)
                Adiantamento.Text = ""
                AtribuirValorItem(idx, Valor)
                SomaAdiantamento_CheckBox.Checked = False
                Application.DoEvents()
                Encerrar_Button.Focus()
            End If
        End If

    End Sub

    Private Sub SomaAdiantCheckBoxVisivel()

        ' The checkbox is offered only when the received total, which already includes the
        ' advance, covers the amount due.
        SomaAdiantamento_CheckBox.Visible = _
            mdTotalRecebido >= m_TotalReceber AndAlso CToDec(Adiantamento.Text) > 0

    End Sub

#End Region

    ''' <summary>
    ''' Only Cancel aborts the closing. An exception leaves rs at Cancel and also aborts.
    ''' </summary>
    Private Function ApresentaResumoRecebimento() As Boolean

        Dim rs As DialogResult = Windows.Forms.DialogResult.Cancel

        Dim Linha As String
        Dim Tracos As String = New String("-"c, 36)

        Try

            'Apresenta o Display antes de fechar a Conta (Questionamento)
            Dim obj As New frmResumoReceb

            obj.ListBox1.Items.Clear()
            obj.ListBox1.BeginUpdate()

            'Inclui Mensagem para apresentar os custos diversos. Utilizar AddRange
            obj.ListBox1.Items.Add(Space(2) & My.Resources.F25_TIT_RESUMO_RECEBIMENTO.Trim)
            obj.ListBox1.Items.Add(Space(2) & m_NomeConta & _
                IIf(m_NumeroCupom > 0, " - " & My.Resources.F25_TIT_CUPOM.Trim & Space(1) & m_NumeroCupom.ToString, String.Empty).ToString)
            obj.ListBox1.Items.Add(Space(2) & DataStr(Now, True, False, False))

            obj.ListBox1.Items.Add(Space(2) & Tracos)
            Linha = My.Resources.F25_MSG_TOTAL_CONTA.Trim & Space(1) & m_SimboloMoeda & ":"
            obj.ListBox1.Items.Add(Space(2) & Linha & Space(26 - Linha.Length) & Mascara(m_TotalReceber, 10, True, 0))

            'Inclui todos campos que foram preenchidos
            For i_idx As Integer = kIniMatriz To miQuantReg - 1
                'Não inclui as contas EXTRAS no resumo
                If Not aExtraConta(i_idx) Then
                    ' Rows are filtered by the snapshot value, and extra items are left out as in
                    ' ValorTroco.
                    If ValordoItemTag(i_idx) <> 0 Then
                        Linha = TextodoItem(i_idx).PadRight(25)
                        obj.ListBox1.Items.Add(Space(2) & Linha & Space(26 - Linha.Length) & Mascara(ValordoItem(i_idx), 10, True, 0))
                    End If
                End If
            Next

            obj.ListBox1.Items.Add(Space(2) & Tracos)
            Linha = My.Resources.F25_MSG_TROCO.Trim
            If mbImprimiuValeTroco AndAlso mdValeTrocoEmitido = mdTroco Then
                Linha = My.Resources.ALL_TIT_VALE_TROCO.Trim
            Else
                For i_idx As Integer = 1 To miQuantReg - 1
                    If aExtraConta(i_idx) Then
                        Try         'Apresenta GORJETA, se for o caso
                            Dim s_cmp As String = My.Resources.F25_TIT_GORJETA.ToLower
                            ' An extra item whose name starts with the tip title, and whose value
                            ' equals the change, renames the change line. Names shorter than seven
                            ' characters raise and are skipped by the empty Catch.
                            If TextodoItem(i_idx).Substring(0, 7).ToLower.Equals(s_cmp) AndAlso _
                                ValordoItemTag(i_idx) > 0 AndAlso ValordoItemTag(i_idx) = mdTroco Then
                                Linha = My.Resources.F25_TIT_GORJETA.Trim
                            End If
                        Catch excpt As Exception
                        End Try
                    End If
                Next
            End If
            obj.ListBox1.Items.Add(Space(2) & Linha & Space(26 - Linha.Length) & Mascara(Troco_Label.Text, 10, False, 0))

            obj.ListBox1.EndUpdate()
            rs = obj.ShowDialog(Me)
            obj.Dispose()

        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "frmEncerramentoConta.ApresentaResumoRecebimento")
        End Try

        Return rs <> Windows.Forms.DialogResult.Cancel

    End Function

    Private Sub AcionarGavetaDinheiro(cn As OleDbConnection)

        Dim obj As New Relatorios
        obj.AcionarGavetaDinheiro(cn, "AcionarGaveta")
        obj = Nothing

    End Sub

    ''' <summary>
    ''' Runs under On Error Resume Next, so a failing step is skipped silently. It shows the rate
    ''' field only once, at fixed pixel positions; the rows of items 1 to 4 are 51 px apart and the
    ''' combo row sits 204 px below item 1.
    ''' </summary>
    Private Sub ApresentaCampoTaxaDesconto(index As Integer, origem As Integer)    'Apresenta o campo para informar a taxa de desconto
        On Error Resume Next

        If aDesconto(index) AndAlso Not TaxaDesconto.Visible Then

            Dim lab_x As Integer = 333, lab_y As Integer = 160 'Posições iniciais
            Dim txt_x As Integer = 335, txt_y As Integer = 178 'Posições iniciais

            If index > 4 Then   'Repete o ajuste do combox       
                lab_y += 204    'Área de altura para o combo / label 
                txt_y += 204    'somado com outro tanto, de área
                Outros_ComboBox.Size = New System.Drawing.Size(310, 31)   'Muda avisamente a largura da combobox
            Else
                Select Case index

                    Case Is = 1
                        Item_001.Size = New System.Drawing.Size(310, 33)  'Muda avisamente a largura do label
                        ' ### não precisa atualizar os iniciais pois estão alterando para cima ###
                    Case Is = 2
                        Item_002.Size = New System.Drawing.Size(310, 33)  'Muda avisamente a largura do label
                        'Atualiza as posições iniciais a partir de avanço no form, segundo label
                        lab_y += 51     'Área de altura para o próximo Item + avanço de 11 pixels
                        txt_y += 51     'somado com outro tanto, de área

                    Case Is = 3
                        Item_003.Size = New System.Drawing.Size(310, 33)  'Muda avisamente a largura do label
                        'Atualiza as posições iniciais a partir de avanço no form, segundo label
                        lab_y += (51 * 2)
                        txt_y += (51 * 2)

                    Case Is = 4
                        Item_004.Size = New System.Drawing.Size(310, 33)  'Muda avisamente a largura do label
                        'Atualiza as posições iniciais a partir de avanço no form, segundo label
                        lab_y += (51 * 3)
                        txt_y += (51 * 3)
                End Select
            End If

            Label_TaxaDesconto.Location = New Point(lab_x, lab_y)
            Label_Porcento.Location = New Point(txt_x + 53, txt_y + 6)
            TaxaDesconto.Location = New Point(txt_x, txt_y)

            Label_TaxaDesconto.Visible = True
            Label_Porcento.Visible = True
            TaxaDesconto.Visible = True
            ' TaxaDesconto_LostFocus reads this index to know which item receives the discount
            ' amount.
            TaxaDesconto.Tag = index   'Valor do Item de Caixa para atribuir o valor

            If index > 4 Then
                If CToDec(Outros.Text) > 0 Then
                    Outros.Focus()
                Else
                    TaxaDesconto.Focus()
                End If
            End If

        ElseIf origem = 1 AndAlso TaxaDesconto.Visible Then
            ' Hiding happens only from the combo (origem 1), when the selected entry is not a
            ' discount. The combo then gets back its full width.
            Label_TaxaDesconto.Visible = False
            Label_Porcento.Visible = False
            TaxaDesconto.Visible = False

            'Retorna o combobox aos valores habituais (de acordo com as alterações anteriores)
            Outros_ComboBox.BringToFront()
            Outros_ComboBox.Size = New System.Drawing.Size(377, 31)   'Volta o combo ao tamanho original...
            Outros_ComboBox.Focus()
            Outros.Focus()

        End If

    End Sub

    Private Sub TaxaDesconto_LostFocus(sender As Object, e As EventArgs) Handles TaxaDesconto.LostFocus
        On Error Resume Next

        'Testes para verificar o conteúdo de TaxaDesconto
        Dim ValorDebitoDesconto As Decimal = 0
        Dim ValorDesconto As Decimal = CToDec(TaxaDesconto.Text)
        If ValorDesconto < 0 Then ValorDesconto = Math.Abs(ValorDesconto)
        If ValorDesconto > 100 Then ValorDesconto = 100 : TaxaDesconto.Text = ValorDesconto.ToString

        Dim i_idx As Integer = CToInt(TaxaDesconto.Tag, 0)

        If ValorDesconto > 0 Then 'Debitar a partir dos valores remanescentes
            ' Discount amount = due * rate / 100, rounded to cents. Example: due 85.50 at 10%
            ' gives 8.55. The rate is capped at 100.
            ValorDebitoDesconto = Math.Round((m_TotalReceber * ValorDesconto) / 100, 2)
            Dim s_DebitoDesconto As String = Mascara(ValorDebitoDesconto, 0, True, 0)

            'Seleciona a posição onde será indicado o valor a receber
            Select Case i_idx
                Case Is = 1
                    Valor_001.Text = s_DebitoDesconto
                    Valor_001.Focus()
                Case Is = 2
                    Valor_002.Text = s_DebitoDesconto
                    Valor_002.Focus()
                Case Is = 3
                    Valor_003.Text = s_DebitoDesconto
                    Valor_003.Focus()
                Case Is = 4
                    Valor_004.Text = s_DebitoDesconto
                    Valor_004.Focus()
                Case Is > 4
                    Outros.Text = s_DebitoDesconto
                    Outros.Focus()
            End Select

            ' Focusing the item box and then Valor_000 makes the item box run its Leave handler on
            ' the new value.
            My.Application.DoEvents()
            Valor_000.Focus()       'Posiciona novamente no primeiro item

            'Calcula o valor a menos a receber
            SubtraeDesconto(ValorDebitoDesconto, i_idx)

        ElseIf TaxaDesconto.Text = "0" Then       'Verifica se foi definido 0 para o campo

            'Seleciona a posição onde será indicado o valor a receber
            Select Case i_idx
                ' A rate of exactly "0" clears the discount item's value.
                Case Is = 1
                    Valor_001.Text = String.Empty
                    Valor_001.Focus()
                Case Is = 2
                    Valor_002.Text = String.Empty
                    Valor_002.Focus()
                Case Is = 3
                    Valor_003.Text = String.Empty
                    Valor_003.Focus()
                Case Is = 4
                    Valor_004.Text = String.Empty
                    Valor_004.Focus()
                Case Is > 4
                    Outros.Text = String.Empty
                    Outros.Focus()
            End Select


        ElseIf TaxaDesconto.Text.Trim = "" Then

            Valor_000.Focus()   'Posiciona no primeiro item

        End If

    End Sub

    Private Sub TaxaDesconto_KeyDown(sender As Object, e As KeyEventArgs) Handles TaxaDesconto.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TaxaDesconto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TaxaDesconto.KeyPress

        SoNumero(e.KeyChar, 1, "")
        SoUmaDecimal(e.KeyChar, CType(sender, TextBox).Text)
        TiraBeep(e)

    End Sub

    ''' <summary>
    ''' Subtracts the discount from the first box, other than the discount's own, whose text equals
    ''' the amount-due label. Example: due 100 in Valor_000, discount 10 leaves 90. If no box
    ''' matches exactly, nothing changes.
    ''' </summary>
    Private Sub SubtraeDesconto(desconto As Decimal, index As Integer)

        For Each ctrl As Control In GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then
                If ctrl.Name.Contains("Valor_") OrElse ctrl.Name.Contains("Outros") Then
                    If ctrl.Text = TotalReceber_Label.Text Then
                        Dim i_idx As Integer = GetIndice(ctrl)
                        If i_idx <> index Then
                            ctrl.Text = Mascara(CToDec(ctrl.Text) - desconto, 0, True, 0)
                            My.Application.DoEvents()
                            ctrl.Focus()
                            Exit For
                        End If
                    End If
                End If
            End If
        Next

    End Sub

End Class
