' Lets the user split an amount owed across up to six customer rows and post each row's share as a
' debit record in the ContaCorrente table. Before showing the form, the caller sets the total and
' may set a cupom number and a preselected customer; after closing, it reads SaldoDebito to learn
' how much was not posted. Rows are told apart by the integer Tag on their controls, from 0 to 5.
' Editing a value recalculates the remaining balance and pre-fills the next row. Aceitar runs
' DadosOk and then Debitar_CC, which either closes the form or clears the rows so the rest can be
' split.
Option Strict On
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb


Public Class frmDebitoCliente

    ''' <summary>
    ''' Name of the key column in ContaCorrente; Debitar_CC uses it as the local auto-increment key
    ''' and as the key list passed to SalvaDados.
    ''' </summary>
    Const kCampoPrmKey = "Id"
    ''' <summary>
    ''' Amount still to be posted. Debitar_CC lowers it to the unposted remainder after a partial
    ''' post, and sets it to zero once everything is posted.
    ''' </summary>
    Private mTotalDebito As Decimal = 0
    ''' <summary>
    ''' Total minus the sum of the six row values, exposed through SaldoDebito; FormClosed resets it
    ''' from mTotalDebito.
    ''' </summary>
    Private mSaldoDebito As Decimal = 0

    '--------------------------------------------------------------------------------
    Private mIdConta As Integer
    ''' <summary>
    ''' When positive, it is zero-padded into each record's history text by Debitar_CC.
    ''' </summary>
    Private miNumeroCupom As Integer

    '--------------------------------------------------------------------------------
    Private mbControleFoco As Boolean = False

    '--------------------------------------------------------------------------------
    Private maIdCliente(5) As Integer
    ''' <summary>
    ''' Index of the last row; loops run from 0 to this value, matching the six slots of
    ''' maIdCliente.
    ''' </summary>
    Private miDimCtlr As Integer = 5

    ''' <summary>
    ''' Opened by Conexao.AbreConexaoBancoDados in Load and closed there; Debitar_CC reopens the
    ''' same object, so Load must have assigned it first.
    ''' </summary>
    Private m_cn As OleDbConnection = Nothing

    Public WriteOnly Property TotalDebito() As Decimal
        Set(value As Decimal)
            mTotalDebito = value
        End Set
    End Property

    Public WriteOnly Property Id_Conta() As Integer
        Set(value As Integer)
            mIdConta = value
        End Set
    End Property

    Public WriteOnly Property Numero_Cupom() As Integer
        Set(value As Integer)
            miNumeroCupom = value
        End Set
    End Property

    ''' <summary>
    ''' Only slot 0 can be preset; Load then looks up that customer and fills the first row.
    ''' </summary>
    Public WriteOnly Property Id_Cliente() As Integer
        Set(value As Integer)
            maIdCliente(0) = value
        End Set
    End Property

    ''' <summary>
    ''' Read by the caller after the form closes to learn the amount left unposted.
    ''' </summary>
    Public ReadOnly Property SaldoDebito() As Decimal
        Get
            SaldoDebito = mSaldoDebito
        End Get
    End Property

    ''' <summary>
    ''' Passed to both ConfigForm position calls, so the size saved on close is the one read on the
    ''' next load.
    ''' </summary>
    Private maDimensaoForm() As Integer = New Integer() {50, 50}

    Private Sub frmDebitoCliente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Seta o icone
        Me.Icon = My.Resources.Clientes_ico

        Dim dt As DataTable
        Dim strSql As String

        ' Restores the saved position; a maximized state is then dropped so the form always opens
        ' as a normal window.
        ConfigForm.LerPosicaoForm(Me, maDimensaoForm)

        If WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
        End If

        '----------------------------------------------------------
        ' Abre conexao
        If Conexao.AbreConexaoBancoDados(m_cn, True, Nothing) Then
            ' No row has a value yet, so the whole total is still outstanding.
            mSaldoDebito = mTotalDebito

            ' Row 0 starts with the whole amount, so the simplest case, one customer, needs only a
            ' code.
            Valor_000.Text = Converte.Mascara(mTotalDebito, 0, True, 0)
            TotalDebitar.Text = Valor_000.Text

            If maIdCliente(0) > 0 Then
                strSql = "SELECT Codigo, Nome FROM Clientes WHERE Id_Cliente = @Id_Cliente"
                ' The parameter array alternates names and values; here it carries one name-value
                ' pair.
                dt = Oper_Dados.GetDataTable(m_cn, strSql, New Object() {"@Id_Cliente", maIdCliente(0)})

                If dt.Rows.Count > 0 Then
                    Codigo_000.Text = dt.Rows(0).Field(Of String)("Codigo")
                    Nome_000.Text = dt.Rows(0).Field(Of String)("Nome")
                    ' Tells Shown to focus the value box instead of the code box, since the
                    ' customer is already known.
                    mbControleFoco = True
                End If
                dt.Dispose()
            End If
            ' Closed straight away; Debitar_CC reopens it only when posting.
            m_cn.Close()
        End If

        Me.BringToFront()
    End Sub

    Private Sub frmDebitoCliente_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Row 0 is wired through Handles clauses on each handler; rows 1 to 5 get the same
        ' handlers here.
        AddHandler Valor_001.GotFocus, AddressOf Valor_GotFocus
        AddHandler Valor_002.GotFocus, AddressOf Valor_GotFocus
        AddHandler Valor_003.GotFocus, AddressOf Valor_GotFocus
        AddHandler Valor_004.GotFocus, AddressOf Valor_GotFocus
        AddHandler Valor_005.GotFocus, AddressOf Valor_GotFocus

        AddHandler Valor_001.KeyPress, AddressOf Valor_KeyPress
        AddHandler Valor_002.KeyPress, AddressOf Valor_KeyPress
        AddHandler Valor_003.KeyPress, AddressOf Valor_KeyPress
        AddHandler Valor_004.KeyPress, AddressOf Valor_KeyPress
        AddHandler Valor_005.KeyPress, AddressOf Valor_KeyPress

        AddHandler Valor_001.KeyDown, AddressOf Valor_KeyDown
        AddHandler Valor_002.KeyDown, AddressOf Valor_KeyDown
        AddHandler Valor_003.KeyDown, AddressOf Valor_KeyDown
        AddHandler Valor_004.KeyDown, AddressOf Valor_KeyDown
        AddHandler Valor_005.KeyDown, AddressOf Valor_KeyDown

        AddHandler Valor_001.LostFocus, AddressOf Valor_LostFocus
        AddHandler Valor_002.LostFocus, AddressOf Valor_LostFocus
        AddHandler Valor_003.LostFocus, AddressOf Valor_LostFocus
        AddHandler Valor_004.LostFocus, AddressOf Valor_LostFocus
        AddHandler Valor_005.LostFocus, AddressOf Valor_LostFocus

        AddHandler Codigo_001.KeyPress, AddressOf Codigo_KeyPress
        AddHandler Codigo_002.KeyPress, AddressOf Codigo_KeyPress
        AddHandler Codigo_003.KeyPress, AddressOf Codigo_KeyPress
        AddHandler Codigo_004.KeyPress, AddressOf Codigo_KeyPress
        AddHandler Codigo_005.KeyPress, AddressOf Codigo_KeyPress

        AddHandler Codigo_001.KeyDown, AddressOf Codigo_KeyDown
        AddHandler Codigo_002.KeyDown, AddressOf Codigo_KeyDown
        AddHandler Codigo_003.KeyDown, AddressOf Codigo_KeyDown
        AddHandler Codigo_004.KeyDown, AddressOf Codigo_KeyDown
        AddHandler Codigo_005.KeyDown, AddressOf Codigo_KeyDown

        AddHandler Codigo_001.LostFocus, AddressOf Codigo_LostFocus
        AddHandler Codigo_002.LostFocus, AddressOf Codigo_LostFocus
        AddHandler Codigo_003.LostFocus, AddressOf Codigo_LostFocus
        AddHandler Codigo_004.LostFocus, AddressOf Codigo_LostFocus
        AddHandler Codigo_005.LostFocus, AddressOf Codigo_LostFocus
        '-----------

        AddHandler Pesquisa_001.Click, AddressOf Pesquisa_Click
        AddHandler Pesquisa_002.Click, AddressOf Pesquisa_Click
        AddHandler Pesquisa_003.Click, AddressOf Pesquisa_Click
        AddHandler Pesquisa_004.Click, AddressOf Pesquisa_Click
        AddHandler Pesquisa_005.Click, AddressOf Pesquisa_Click

        ' Codes are limited to 13 characters in every row.
        Codigo_000.MaxLength = 13
        Codigo_001.MaxLength = 13
        Codigo_002.MaxLength = 13
        Codigo_003.MaxLength = 13
        Codigo_004.MaxLength = 13
        Codigo_005.MaxLength = 13

        ' Focus goes to the value box when Load found the preset customer, otherwise to the first
        ' code box.
        If mbControleFoco Then
            Valor_000.Focus()
        Else
            Codigo_000.Focus()
        End If

        Codigo_001.MaxLength = 13
        Codigo_002.MaxLength = 13
        Codigo_003.MaxLength = 13
        Codigo_004.MaxLength = 13
        Codigo_005.MaxLength = 13

    End Sub

    '------------------------------------------------------
    'Rotina de saida do programa
    '     chama form anterior
    Private Sub frmDebitoCliente_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Any close that did not post the whole amount reports the current total as still due.
        mSaldoDebito = mTotalDebito
        ConfigForm.SalvaPosicaoForm(Me, maDimensaoForm)
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' Opens the application help file at its keyword index, using the keyword stored in
        ' resources.
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Debito_Conta_Corrente)
    End Sub


    Private Sub Valor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Valor_000.GotFocus
        ' Selecting the whole text lets a new amount replace the pre-filled one as soon as the
        ' user types.
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub Codigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codigo_000.KeyPress
        Oper_Diversas.SoNumero(e.KeyChar, 0, "")
    End Sub

    Private Sub Valor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Valor_000.KeyPress
        Oper_Diversas.SoNumero(e.KeyChar, 1, "")
        ' Each keystroke passes through two Oper_Diversas filters that receive the character and,
        ' for the second, the current text.
        Oper_Diversas.SoUmaDecimal(e.KeyChar, CType(sender, TextBox).Text)
    End Sub

    Private Sub Valor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Valor_000.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter works like Tab, moving through the rows in tab order.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub Codigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Codigo_000.KeyDown
        On Error Resume Next
        ' GetIndice returns -1 when the Tag is not an integer; the bounds checks below then behave
        ' as if this were not the first row.
        Dim idx As Integer = GetIndice(sender)

        If e.KeyCode = Keys.Enter Then
            If CType(sender, TextBox).Text.Trim.Length = 0 Then
                ' Enter on an empty code opens the customer search only while some amount is still
                ' unassigned; otherwise it just moves on.
                If mSaldoDebito > 0 Then
                    PerformClickPesquisa(idx)
                    Exit Sub
                End If
            End If
            SendKeys.Send("{TAB}")
        ElseIf e.KeyCode = Keys.Down Then
            ' Arrow keys are passed on only when a row exists below (index under 5) or above
            ' (index over 0).
            If idx < 5 Then : SendKeys.Send("{Down}") : End If
        ElseIf e.KeyCode = Keys.Up Then
            If idx > 0 Then : SendKeys.Send("{UP}") : End If
        End If
    End Sub


    Private Sub Codigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Codigo_000.LostFocus

        Dim idx As Integer = GetIndice(sender)
        Dim Codigo As String = CType(sender, TextBox).Text

        ' A code that converts to zero or less is treated as blank, so the text box and the name
        ' label are both cleared.
        If Converte.CToDec(Codigo) > 0 Then
            ' ClienteExiste also fills the name label and records the customer id for this row;
            ' when the code is not found, focus returns to the code box.
            If Not ClienteExiste(Codigo, idx) Then
                SetFocusCodigo(idx)
            End If
        Else
            CType(sender, TextBox).Text = String.Empty
            AtribuiNome(String.Empty, idx)
        End If

    End Sub


    Private Sub Valor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Valor_000.LostFocus
        Dim Idx As Integer
        Dim Valor As Decimal = Converte.CToDec(CType(sender, TextBox).Text)
        ' Reformats the typed amount with the same mask used for the total.
        CType(sender, TextBox).Text = Converte.Mascara(Valor, 0, True, 0)

        ' For example, with a total of 100 and 60 entered in row 0, the balance becomes 40.
        mSaldoDebito = CalculaSaldo(mTotalDebito)

        Idx = GetIndice(sender)

        If Idx < 5 Then
            ' Continuing that example, row 1 is empty, so 40 is written into it and the remainder
            ' is offered to the next customer.
            If mSaldoDebito > 0 AndAlso Valor > 0 Then
                If ValorDebito(Idx + 1) = 0 Then
                    AtribuiValor(mSaldoDebito, Idx + 1)
                End If
            End If

            ' When nothing is left and the next row has no amount, focus jumps to Aceitar, so the
            ' user does not have to tab through the empty rows.
            If mSaldoDebito <= 0 Then
                If ValorDebito(Idx + 1) = 0 Then
                    Aceitar_Button.Focus()
                End If
            End If
        End If
    End Sub

    '--------------------------------------------------------------------------------------
    '   Botao Aceitar
    '--------------------------------------------------------------------------------------
    Private Sub Aceitar_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Aceitar_Button.Click

        ' Nothing is posted unless every row and the overall balance pass validation.
        If DadosOk() Then
            Debitar_CC()
        End If

    End Sub

    '--------------------------------------------------------------------------------------
    '   Botao Cancelar
    '--------------------------------------------------------------------------------------
    Private Sub Cancelar_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        ' Reports the whole amount as unposted before closing.
        mSaldoDebito = mTotalDebito
        Me.Close()
    End Sub

    '--------------------------------------------------------------------------------------
    Private Function GetIndice(ByVal sender As Object) As Integer
        Dim i As Integer = -1
        Try
            ' Every row control carries its row number in Tag; this is how one shared handler
            ' knows which row raised the event.
            i = CType(CType(sender, TextBox).Tag, Integer)
        Catch ex As Exception

        End Try
        Return i
    End Function

    '--------------------------------------------------------------------------------------
    Private Function ValorCodigo(ByVal Idx As Integer) As String
        Dim str As String = String.Empty

        ' Finds the code box of the given row by type, name fragment and Tag; if no box matches,
        ' the result is an empty string.
        For Each Ctrl As Control In Panel1.Controls
            If TypeOf Ctrl Is TextBox AndAlso Ctrl.Name.Contains("Codigo_") Then
                If CType(Ctrl.Tag, Integer) = Idx Then
                    str = Ctrl.Text
                End If
            End If
        Next

        Return str
    End Function

    '--------------------------------------------------------------------------------------
    Private Function ValorDebito(ByVal Idx As Integer) As Decimal
        ValorDebito = 0

        ' Same lookup for the value box; the amount is converted with Converte.CToDec, and a
        ' missing box gives 0.
        For Each Ctrl As Control In Panel1.Controls
            If TypeOf Ctrl Is TextBox AndAlso Ctrl.Name.Contains("Valor_") Then
                If CType(Ctrl.Tag, Integer) = Idx Then
                    ValorDebito = Converte.CToDec(Ctrl.Text)
                End If
            End If
        Next
    End Function

    '--------------------------------------------------------------------------------------
    '   Atribui o valor do debito para cada cliente
    '--------------------------------------------------------------------------------------
    Private Sub AtribuiValor(ByVal Valor As Decimal, ByVal idx As Integer)

        For Each Ctrl As Control In Panel1.Controls
            If TypeOf Ctrl Is TextBox AndAlso Ctrl.Name.Contains("Valor_") Then
                If CType(Ctrl.Tag, Integer) = idx Then
                    Ctrl.Text = Valor.ToString
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' String overload, used by Debitar_CC to blank the value boxes when the form is reset.
    ''' </summary>
    Private Sub AtribuiValor(ByVal Valor As String, ByVal idx As Integer)
        For Each Ctrl As Control In Panel1.Controls
            If TypeOf Ctrl Is TextBox AndAlso Ctrl.Name.Contains("Valor_") Then
                If CType(Ctrl.Tag, Integer) = idx Then : Ctrl.Text = Valor.ToString : End If
            End If
        Next
    End Sub

    Private Sub AtribuiCodigo(ByVal Valor As String, ByVal idx As Integer)
        For Each Ctrl As Control In Panel1.Controls
            If TypeOf Ctrl Is TextBox AndAlso Ctrl.Name.Contains("Codigo_") Then
                If CType(Ctrl.Tag, Integer) = idx Then : Ctrl.Text = Valor.ToString : End If
            End If
        Next
    End Sub

    Private Sub AtribuiNome(ByVal Nome As String, ByVal idx As Integer)
        For Each Ctrl As Control In Panel1.Controls
            If TypeOf Ctrl Is Label AndAlso Ctrl.Name.Contains("Nome_") Then
                If CType(Ctrl.Tag, Integer) = idx Then : Ctrl.Text = Nome : End If
            End If
        Next
    End Sub

    Private Sub SetFocusCodigo(ByVal idx As Integer)
        For Each Ctrl As Control In Panel1.Controls
            If TypeOf Ctrl Is TextBox AndAlso Ctrl.Name.Contains("Codigo_") Then
                If CType(Ctrl.Tag, Integer) = idx Then : Ctrl.Focus() : End If
            End If
        Next
    End Sub

    Private Sub SetFocusValor(ByVal idx As Integer)
        For Each Ctrl As Control In Panel1.Controls
            If TypeOf Ctrl Is TextBox AndAlso Ctrl.Name.Contains("Valor_") Then
                If CType(Ctrl.Tag, Integer) = idx Then : Ctrl.Focus() : End If
            End If
        Next
    End Sub

    Private Sub PerformClickPesquisa(ByVal idx As Integer)
        For Each Ctrl As Control In Panel1.Controls
            If TypeOf Ctrl Is Button AndAlso Ctrl.Name.Contains("Pesquisa_") Then
                ' Calls the search handler directly with the matching button as sender, so the
                ' search behaves exactly as if that button had been clicked.
                If CType(Ctrl.Tag, Integer) = idx Then : Pesquisa_Click(Ctrl, New System.EventArgs) : End If
            End If
        Next
    End Sub

    '--------------------------------------------------------------------------------------
    Private Function CalculaSaldo(ByVal TotalDebito As Decimal) As Decimal
        CalculaSaldo = TotalDebito
        ' Subtracts the value of all six rows, including empty ones, which count as 0.
        For idx As Integer = 0 To miDimCtlr
            CalculaSaldo -= ValorDebito(idx)
        Next

        ' For example, 100 - 30.333 - 20 = 49.667, which is rounded to 49.67.
        CalculaSaldo = Math.Round(CalculaSaldo, 2)
    End Function

    Private Function DadosOk() As Boolean
        DadosOk = False

        Dim str As String
        Dim Cod As Decimal

        ' Checks the rows in order and stops at the first problem, moving focus to the field that
        ' needs fixing.
        For idx As Integer = 0 To miDimCtlr

            str = ValorCodigo(idx)
            Cod = Converte.CToDec(str)

            ' An amount with no customer code is rejected.
            If Cod = 0 AndAlso ValorDebito(idx) > 0 Then
                MessageBox.Show(My.Resources.F24_MSG_FALTA_INF_CLIENTE, My.Resources.ALL_TIT_CLIENTE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                SetFocusCodigo(idx)
                Exit Function
            End If

            If Cod > 0 Then
                ' A code that is present is looked up again here, so the row's customer id and
                ' name are refreshed just before posting.
                If ClienteExiste(str, idx) = True Then
                    If ValorDebito(idx) = 0 Then
                        MessageBox.Show(My.Resources.F24_MSG_INF_DEB_CLIENTE, My.Resources.ALL_TIT_VALOR, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        SetFocusValor(idx)
                        Exit Function
                    End If
                Else
                    MessageBox.Show(My.Resources.ALL_MSG_CLIENTE_NAO_EXISTE, My.Resources.ALL_TIT_CLIENTE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    SetFocusCodigo(idx)
                    Exit Function
                End If

            End If

        Next

        ' The balance is recalculated from the boxes rather than trusted from the last LostFocus.
        mSaldoDebito = CalculaSaldo(mTotalDebito)

        ' A negative balance means the rows add up to more than the total. A balance equal to the
        ' total means no amount was entered. Only a balance between zero and the total passes.
        If mSaldoDebito < 0 Then
            MessageBox.Show(My.Resources.F24_MSG_TOTAL_INFOR_MAIOR, My.Resources.ALL_TIT_ERRO, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Valor_000.Focus()
        ElseIf mSaldoDebito = mTotalDebito Then
            MessageBox.Show(My.Resources.F24_MSG_INFOR_VALOR_DEBITAR, My.Resources.ALL_TIT_ERRO, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Valor_000.Focus()
        Else
            DadosOk = True
        End If

    End Function

    '--------------------------------------------------------------------------------------
    '   Verifica se o cliente existe...
    '--------------------------------------------------------------------------------------
    Private Function ClienteExiste(ByVal Codigo As String, ByVal idx As Integer) As Boolean
        ClienteExiste = False
        Dim cls As New LerCliente

        If (cls.ClienteExiste(Codigo)) Then
            AtribuiNome(cls.NomeCliente, idx)
            ' Each row keeps its own customer id; a code that is not found stores -1, which
            ' Debitar_CC skips because it posts only positive ids.
            maIdCliente(idx) = cls.Id_Cliente
            ClienteExiste = True
        Else
            ' On failure, the name label shows a "not registered" message instead of being
            ' cleared.
            AtribuiNome(My.Resources.F22_MSG_CLIENTE_NAO_CADASTRADO, idx)
            maIdCliente(idx) = -1
        End If

        cls = Nothing

    End Function


    Private Sub Pesquisa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pesquisa_000.Click
        Dim frm As New PesquisaCliente

        ' The row is filled only when the search reports a selection; the row number comes from
        ' the button's Tag.
        If frm.AbrePesquisa Then
            Dim idx As Integer = CType(CType(sender, Button).Tag, Integer)
            AtribuiCodigo(frm.CodigoCliente, idx)
            AtribuiNome(frm.NomeCliente, idx)
            maIdCliente(idx) = frm.Id_Cliente
            ' After a customer is picked, focus moves to that row's amount.
            SetFocusValor(idx)
        End If

        frm = Nothing
    End Sub

    ''--------------------------------------------------------------------------------------
    '''   Releza o debito na Conta Corrente
    ''--------------------------------------------------------------------------------------
    Private Sub Debitar_CC()

        ' Debita todos os clientes informados

        Try
            ' cria o datatable (esquema)
            Dim strSQl As String

            m_cn.Open()

            ' The condition matches no rows, so the query returns only the table's columns, giving
            ' an empty table to fill.
            strSQl = "SELECT * FROM ContaCorrente WHERE 0"
            Dim dt As DataTable = Oper_Dados.GetDataTable(m_cn, strSQl)

            With dt
                ' Ids are generated locally, starting at 1, so the new rows have unique keys
                ' before they are saved.
                .PrimaryKey = New DataColumn() {.Columns(kCampoPrmKey)}
                .Columns(kCampoPrmKey).AutoIncrement = True
                .Columns(kCampoPrmKey).AutoIncrementSeed = 1
                .Columns(kCampoPrmKey).AutoIncrementStep = 1
                .Columns(kCampoPrmKey).Unique = True
            End With

            Dim dr As DataRow
            Dim idx As Integer
            Dim vlr As Decimal

            For idx = 0 To miDimCtlr

                vlr = ValorDebito(idx)

                ' A row is posted only when it has a found customer and a positive amount; rows
                ' that are blank, not found or zero are skipped.
                If maIdCliente(idx) > 0 AndAlso vlr > 0 Then

                    dr = dt.NewRow
                    dr("Id_Cliente") = maIdCliente(idx)
                    ' Date text comes from Oper_Diversas.DataStr applied to the current time.
                    dr("Data") = Oper_Diversas.DataStr(Now, True, False, False)

                    Dim num_cupom As String = String.Empty
                    ' For example, cupom 7 becomes "0007"; with no cupom, an empty string goes
                    ' into the history format.
                    If miNumeroCupom > 0 Then num_cupom = miNumeroCupom.ToString("0000")
                    dr("Historico") = String.Format(My.Resources.F24_HIST_DEBITO_EM_CONTA, num_cupom)

                    dr("Valor") = vlr
                    ' Saldo starts at 0; AtualizaSaldoCC is called next with the same table, after
                    ' the save.
                    dr("Saldo") = 0
                    dt.Rows.Add(dr)

                End If

            Next

            ' Saving and the balance update run only when at least one row was added.
            If dt.Rows.Count > 0 Then
                Dim Fields() As String = New String() {kCampoPrmKey}
                SalvaDados.SalvaDataTable(m_cn, dt, "ContaCorrente", Nothing, Fields, Fields)

                Oper_Registros.AtualizaSaldoCC(m_cn, dt)
            End If

            dt.Dispose()

            m_cn.Close()

            ' When nothing remains, the total is zeroed before closing, so FormClosed reports a
            ' balance of 0 to the caller.
            If mSaldoDebito = 0 Then
                mTotalDebito = 0
                Me.Close()
            Else
                ' Partial post: the remainder becomes the new total. For example, a total of 100
                ' with 70 posted leaves 30, and the form resets to split those 30.
                mTotalDebito = mSaldoDebito
                Dim str As String = My.Resources.F24_MSG_DEBITOS_EFETUADOS
                MessageBox.Show(str, My.Resources.F24_TIT_FALTA_DEBITO, MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' All six rows are blanked, then row 0 gets the remainder, so the cycle can start
                ' again.
                For idx = 0 To miDimCtlr
                    AtribuiCodigo(String.Empty, idx)
                    AtribuiNome(String.Empty, idx)
                    AtribuiValor(String.Empty, idx)
                Next

                TotalDebitar.Text = Converte.Mascara(mTotalDebito, 0, True, 0)
                Valor_000.Text = TotalDebitar.Text

                Codigo_000.Focus()
            End If

        Catch ex As Exception
            ' Any failure while opening, saving or updating closes the connection and shows the
            ' message; the totals and the rows are left as they were.
            If m_cn IsNot Nothing Then m_cn.Close()
            MessageBox.Show(ex.Message, "frmDebitoCliente.DebitarCC")
        End Try

    End Sub

End Class
