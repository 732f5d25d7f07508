' Runs a cash withdrawal or, when OpcaoRetirada is set to False, a cash supply against the running
' totals stored in row Id 1 of the SaldoCaixa table. Load reads the items and their accumulated
' amounts into six designer rows (000 to 005), adding more rows at runtime when needed. Each row's
' Saldo label is recalculated as its Retirada box is edited. On Accept, the history rows are
' shifted down and the movement is written to row 41. The entered amounts are then subtracted from
' row 1, or added to it for a supply. Row number N on screen always matches index N of the
' compacted item arrays, which is how ProcessarRetirada pairs each box with its "ValorNN" column.
Imports System.Data.OleDb

Public Class frmRetiradaCaixa

    Private Const kDinheiro = 0

    ''' <summary>
    ''' Highest row number of the designer-placed controls (Item_000 to Item_005); any further rows
    ''' are built by AddNewLabelItem, AddNewLabelValor and AddNewTextBox.
    ''' </summary>
    Private Const kUltCtrls As Integer = 5

    ''' <summary>
    ''' True means withdrawal and False means supply; every handler branches on it.
    ''' </summary>
    Dim mbOpcaoRetirada As Boolean = True
    ''' <summary>
    ''' Must be set before the form loads, because Formulario_Load builds its item filter from it.
    ''' </summary>
    Public WriteOnly Property OpcaoRetirada() As Boolean
        Set(value As Boolean)
            mbOpcaoRetirada = value
        End Set
    End Property

    ''' <summary>
    ''' After CarregaItens this is the item count; after CarregaValores it becomes the highest valid
    ''' array index, which is why the later loops run "0 To miQuantReg".
    ''' </summary>
    Dim miQuantReg As Integer = 1
    ''' <summary>
    ''' Parallel arrays filled by CarregaItens and indexed together; ReduzMatrizes later compacts
    ''' them so that index equals the on-screen row number.
    ''' </summary>
    Dim aIdItem() As Integer
    Dim aNomeItem() As String
    Dim aRetificador() As Boolean
    Dim aSomarNoCaixa() As Boolean
    Dim aRetiradaParcial() As Boolean

    ''' <summary>
    ''' Opened in Load and closed once values are loaded, then reopened by ProcessarRetirada for the
    ''' save.
    ''' </summary>
    Dim m_Cn As System.Data.OleDb.OleDbConnection = Nothing

#Region "Formulário"

    ''' <summary>
    ''' Loads the items and values only when the connection opens; otherwise the form shows with
    ''' only its designer content.
    ''' </summary>
    Private Sub Formulario_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Me.Icon = My.Resources.RetiradaCaixa_ico

        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        If AbreConexaoBancoDados(m_Cn, True, Nothing) Then

            Dim sWhere As String

            ' In SQL, AND binds tighter than OR, so a supply lists Id 1 plus active items that
            ' have both SomarNoCaixa and RetiradaParcial set.
            If mbOpcaoRetirada Then
                sWhere = "(Id = 1 OR Desativado = 0)"
            Else
                sWhere = "(Id = 1 OR Desativado = 0 AND SomarNoCaixa AND RetiradaParcial)"
            End If

            ' Items come back sorted by the "Ordem" column, and that order becomes the on-screen
            ' row order.
            miQuantReg = CarregaItens(m_Cn, aIdItem, aNomeItem, aSomarNoCaixa, aRetiradaParcial, aRetificador, Nothing, Nothing, Nothing, Nothing, Nothing, sWhere, Nothing, "Ordem")

            CarregaValores()

            m_Cn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Relabels the form for supply mode once it is visible, and puts the cursor in the first row's
    ''' box.
    ''' </summary>
    Private Sub Formulario_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If Not mbOpcaoRetirada Then
            Me.Text = My.Resources.F39_ME_TEXT_SUPRIMENTO
            Me.Label_Retirada.Text = My.Resources.F39_TIT_SUPRIMENTO
            Me.ToolTip1.SetToolTip(Aceitar_Button, My.Resources.F39_TOOLTIP_BOTAO_ACEITAR)
            Me.Retirada_000.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Width is locked at 936 pixels, or kept at no less than 936 when gbLiberarWidthForm allows
    ''' wider forms; a minimized form is left alone.
    ''' </summary>
    Private Sub Formulario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
            If gbLiberarWidthForm Then
                If Me.Width < 936 Then Me.Width = 936
            Else
                Me.Width = 936
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a different help keyword depending on whether the form is in withdrawal or supply
    ''' mode.
    ''' </summary>
    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Dim Chave As String
        If mbOpcaoRetirada Then
            Chave = My.Resources.HLP_Retirada_de_Caixa
        Else
            Chave = My.Resources.HLP_Suprimento_de_Caixa
        End If
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, Chave)
    End Sub

#End Region

#Region "Carregar Dados do Formulário"

    ''' <summary>
    ''' Fills the rows from row Id 1 of SaldoCaixa and marks skipped items with Id -1 so
    ''' ReduzMatrizes can drop them. It then resizes the form and sets the tab order, which has to
    ''' come after every Retirada box has its final ReadOnly state.
    ''' </summary>
    Private Sub CarregaValores()
        Try
            'Carregar Campo Dinheiro, Saldo, Desconta
            AtribuiReadOnlyCampoRetirada()

            Dim sSql As String = "SELECT * FROM SaldoCaixa WHERE Id = 1;"

            Dim dt As DataTable = GetDataTable(m_Cn, sSql)
            Dim dr As DataRow = dt.Rows(0)
            Dim sCampo As String
            ' With no previous withdrawal the period shown starts now; otherwise it starts one
            ' second after the last one, so that moment is not counted twice.
            Dim dUltima As Date = Now()

            If Not IsDBNull(dr.Item("UltimaRetirada")) Then
                dUltima = dr.Field(Of Date)("UltimaRetirada")
                dUltima = DateAdd(DateInterval.Second, 1, dUltima)
            End If

            Titulo_Label.Text = String.Format(My.Resources.F39_MSG_ACUMULADO_PERIODO, dUltima, Now())

            Dim dValor As Decimal = 0
            Dim i As Integer = 0
            Dim j As Integer = 0

            ' Fills the fixed rows in order, using j as the row number; the value column is
            ' "Valor" plus a two-digit Id, so Id 3 reads "Valor03".
            For i = 0 To miQuantReg - 1
                sCampo = "Valor" & aIdItem(i).ToString("00")
                dValor = dr.Field(Of Decimal)(sCampo)
                ' Zero or negative totals are skipped, except the items OpcaoSuprimento keeps for
                ' a supply, which need a row even when empty.
                If dValor > 0 OrElse OpcaoSuprimento(i) Then
                    AtribuiValorItem(i, j, dValor)
                    j += 1
                Else
                    aIdItem(i) = -1
                End If
                ' Once the sixth fixed row (j = 5) is filled, j becomes 6. Exit For skips the
                ' loop's own increment, so i is bumped by hand to point at the next unread item.
                If j > kUltCtrls Then
                    i += 1
                    Exit For
                End If
            Next

            ' When the first loop ran to the end, i already equals miQuantReg and no extra rows
            ' are created; otherwise the remaining positive items get rows 6, 7 and so on, with vx
            ' kept equal to j.
            Dim Indice As Integer = i
            Dim dYPadrao As Integer = 242
            Dim dXCodigo As Integer = 13
            Dim dXItem As Integer = 358
            Dim dXAcumulado As Integer = 538
            Dim dXRetirada As Integer = 718
            Dim Acrescimos As Integer = 0

            Dim vx, vy As Integer
            vx = 5

            'Atribuir Valores aos demais campos dos Itens do Caixa.
            For i = Indice To miQuantReg - 1
                sCampo = "Valor" & aIdItem(i).ToString("00")
                dValor = dr.Field(Of Decimal)(sCampo)
                If dValor > 0 Then
                    Acrescimos += 1
                    vx += 1
                    ' Each extra row sits 47 pixels below the previous one; the first extra row
                    ' (Acrescimos = 1) lands at y = 242 + 47 = 289.
                    vy = dYPadrao + Acrescimos * 47
                    AddNewLabelItem(vx, dXCodigo, vy, aNomeItem(i))
                    AddNewLabelValor(vx, 1, dXItem, vy, dValor)
                    AddNewTextBox(vx, dXAcumulado, vy, dValor, i)
                    AddNewLabelValor(vx, 2, dXRetirada, vy, 0)
                    j += 1
                Else
                    aIdItem(i) = -1
                End If
            Next

            ' j counts the rows filled, so j - 1 is the last row index; with 7 rows this gives 6.
            miQuantReg = j - 1

            ' Compacts the arrays so that entry k belongs to row k, which ValorRetirada(i) relies
            ' on when paired with aIdItem(i).
            ReduzMatrizes(miQuantReg)

            ' Only extra rows change the form height.
            If Acrescimos > 0 Then
                AjustaFormulario(Acrescimos, 47)
            End If

            CentraFormulario(Me, MDIParent1)

            'Destruir os objetos instanciados abaixo;
            dr = Nothing
            ' Must run after AtribuiValorItem and AddNewTextBox have set ReadOnly, since tab stops
            ' are derived from it.
            AtribuiTabStopCampoRetirada() 'Coloca o campo "RETIRADA" (quando TabStop True) na ordem de tabulação (mouse ou teclas TAB/SHIFT TAB)

            dt.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmRetiradaCaixa.CarregaValores")
        End Try
    End Sub

    ''' <summary>
    ''' k is the fixed row (0 to 5) and idx is the item's position in the arrays before compaction.
    ''' The item Id goes into the row's Tag. In withdrawal mode the box starts at the full
    ''' accumulated value and is editable only for items allowing partial withdrawal; in supply mode
    ''' the box is always editable and its text is not set here.
    ''' </summary>
    Private Sub AtribuiValorItem(ByVal idx As Integer, ByVal k As Integer, ByVal Valor As Decimal)
        Dim sValor As String = Converte.Mascara(Valor, 0, True, 0)

        Select Case k
            Case 0
                Item_000.Text = Me.aNomeItem(idx)
                Item_000.Tag = Me.aIdItem(idx)
                Acumulado_000.Text = sValor
                If mbOpcaoRetirada Then
                    Retirada_000.Text = sValor
                    Retirada_000.ReadOnly = Not aRetiradaParcial(idx)
                Else
                    Retirada_000.ReadOnly = False
                End If
            Case 1
                Item_001.Text = Me.aNomeItem(idx)
                Item_001.Tag = Me.aIdItem(idx)
                Acumulado_001.Text = sValor
                If mbOpcaoRetirada Then
                    Retirada_001.Text = sValor
                    Retirada_001.ReadOnly = Not aRetiradaParcial(idx)
                Else
                    Retirada_001.ReadOnly = False
                End If
            Case 2
                Item_002.Text = Me.aNomeItem(idx)
                Item_002.Tag = Me.aIdItem(idx)
                Acumulado_002.Text = sValor
                If mbOpcaoRetirada Then
                    Retirada_002.Text = sValor
                    Retirada_002.ReadOnly = Not aRetiradaParcial(idx)
                Else
                    Retirada_002.ReadOnly = False
                End If
            Case 3
                Item_003.Text = Me.aNomeItem(idx)
                Item_003.Tag = Me.aIdItem(idx)
                Acumulado_003.Text = sValor
                If mbOpcaoRetirada Then
                    Retirada_003.Text = sValor
                    Retirada_003.ReadOnly = Not aRetiradaParcial(idx)
                Else
                    Retirada_003.ReadOnly = False
                End If
            Case 4
                Item_004.Text = Me.aNomeItem(idx)
                Item_004.Tag = Me.aIdItem(idx)
                Acumulado_004.Text = sValor
                If mbOpcaoRetirada Then
                    Retirada_004.Text = sValor
                    Retirada_004.ReadOnly = Not aRetiradaParcial(idx)
                Else
                    Retirada_004.ReadOnly = False
                End If
            Case 5
                Item_005.Text = Me.aNomeItem(idx)
                Item_005.Tag = Me.aIdItem(idx)
                Acumulado_005.Text = sValor
                If mbOpcaoRetirada Then
                    Retirada_005.Text = sValor
                    Retirada_005.ReadOnly = Not aRetiradaParcial(idx)
                Else
                    Retirada_005.ReadOnly = False
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Decides which items stay on screen with a zero total in supply mode. In withdrawal mode it
    ''' always returns False.
    ''' </summary>
    Private Function OpcaoSuprimento(ByVal i As Integer) As Boolean
        'Em caso de SUPRIMENTO apenas o DINHEIRO e Itens "com Retirada Parcial" devem ser inclusos.
        Dim Bb As Boolean = False

        If Not mbOpcaoRetirada Then
            Dim ret As Integer = 0
            ' Keeps array position 0, and position 1 only when that item allows partial
            ' withdrawal; later positions are never kept by this rule.
            If i = 0 OrElse (aRetiradaParcial(i) AndAlso i <= 1) Then
                ret = 1
            End If
            Bb = (ret <> 0)
        End If

        Return Bb
    End Function

    ''' <summary>
    ''' Copies every entry whose Id is not -1 into new arrays with upper bound QtItens, keeping
    ''' their order, then replaces the fields. Any error is swallowed and leaves the arrays as they
    ''' were or partly rebuilt.
    ''' </summary>
    Private Sub ReduzMatrizes(ByVal QtItens As Integer)
        Try
            Dim aId(QtItens) As Integer
            Dim aNomeI(QtItens) As String
            Dim aRetif(QtItens) As Boolean
            Dim aSomar(QtItens) As Boolean
            Dim aParcial(QtItens) As Boolean
            Dim i, j, k As Integer
            j = 0
            i = 0
            k = -1

            ' If aIdItem was never allocated, k stays -1 and the copy loop does nothing.
            Try
                k = aIdItem.GetUpperBound(0)
            Catch ex As Exception

            End Try

            For i = 0 To k
                If Not aIdItem(i).Equals(-1) Then
                    aId(j) = aIdItem(i)
                    aNomeI(j) = aNomeItem(i)
                    aRetif(j) = aRetificador(i)
                    aSomar(j) = aSomarNoCaixa(i)
                    aParcial(j) = aRetiradaParcial(i)
                    j += 1
                End If
            Next

            ' ReDim without Preserve discards the old contents, which is why the temporary arrays
            ' are filled first.
            ReDim aIdItem(QtItens)
            ReDim aNomeItem(QtItens)
            ReDim aRetificador(QtItens)
            ReDim aSomarNoCaixa(QtItens)
            ReDim aRetiradaParcial(QtItens)

            For i = 0 To QtItens
                aIdItem(i) = aId(i)
                aNomeItem(i) = aNomeI(i)
                aRetificador(i) = aRetif(i)
                aSomarNoCaixa(i) = aSomar(i)
                aRetiradaParcial(i) = aParcial(i)
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' vy is the number of extra rows, and at most two are added to the height; with three or more
    ''' rows the panel scrolls instead. Example: 4 extra rows with a 47-pixel step adds 94 pixels
    ''' and turns on AutoScroll.
    ''' </summary>
    Private Sub AjustaFormulario(ByVal vy As Integer, ByVal iAcrescY As Integer)
        If vy > 2 Then
            vy = 2
            Panel1.AutoScroll = True
        End If

        Me.Height += vy * iAcrescY

        ' The panel keeps a fixed 151-pixel margin below the form height.
        Panel1.Height = Me.Height - 151

    End Sub

    ''' <summary>
    ''' Resets every Retirada box, fixed or dynamic, to read-only with no tab stop before the rows
    ''' are filled; the filling code then reopens the editable ones.
    ''' </summary>
    Private Sub AtribuiReadOnlyCampoRetirada()
        Dim ctrl As Control
        For Each ctrl In Panel1.Controls
            If TypeOf ctrl Is TextBox AndAlso ctrl.Name.Contains("Retirada_") Then
                CType(ctrl, TextBox).ReadOnly = True
                ctrl.TabStop = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only editable Retirada boxes take part in tabbing, so Enter/Tab moves between boxes that can
    ''' be changed.
    ''' </summary>
    Private Sub AtribuiTabStopCampoRetirada()
        Dim ctrl As Control
        For Each ctrl In Panel1.Controls
            If TypeOf ctrl Is TextBox AndAlso ctrl.Name.Contains("Retirada_") Then
                ctrl.TabStop = Not CType(ctrl, TextBox).ReadOnly
            End If
        Next
    End Sub

#End Region

#Region "Criação de Controles"

    ''' <summary>
    ''' Name and TabIndex use the row number, so row 6 becomes "Item_006"; the handlers find a row's
    ''' controls through these names.
    ''' </summary>
    Private Sub AddNewLabelItem(ByVal Numero As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal Texto As String)

        Dim lblDynamic As Label

        Try

            lblDynamic = New Label()
            With lblDynamic
                .Name = "Item_" & Numero.ToString("000")
                .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                .Font = New Font("Verdana", 14.0F, FontStyle.Bold)
                .TextAlign = ContentAlignment.MiddleLeft
                .AutoSize = False
                .Size = New System.Drawing.Size(331, 33)
                .ForeColor = Color.Black
                .BackColor = Color.WhiteSmoke
                .Location = New Point(X, Y)
                .TabIndex = Numero
                .Tag = Numero
                .Text = Texto
            End With

            Panel1.Controls.Add(lblDynamic)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmRetiradaCaixa.AddNewLabelItem")
        End Try

    End Sub

    ''' <summary>
    ''' Tipo 1 builds the row's Acumulado label and any other value builds its Saldo label.
    ''' Retirada_Leave, Retirada_TextChanged, ValorAcumulado and ValorSaldo look the labels up by
    ''' those names.
    ''' </summary>
    Private Sub AddNewLabelValor(ByVal Numero As Integer, ByVal Tipo As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal Valor As Decimal)

        Dim lblDynamic As Label

        Try

            lblDynamic = New Label()
            With lblDynamic
                If Tipo = 1 Then
                    .Name = "Acumulado_" & Numero.ToString("000")
                    .BackColor = Color.FromArgb(CInt((CByte(192))), CInt(CByte(255)), CInt(CByte(192)))
                Else
                    .Name = "Saldo_" & Numero.ToString("000")
                    .BackColor = Color.FromArgb(CInt(CByte(255)), CInt(CByte(255)), CInt(CByte(192)))
                End If

                .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                .Font = New Font("Verdana", 14.0F, FontStyle.Bold)
                .TextAlign = ContentAlignment.MiddleRight
                .AutoSize = False
                .Size = New System.Drawing.Size(166, 33)
                .ForeColor = Color.Black
                .Location = New Point(X, Y)
                .Tag = Numero
                .Text = Converte.Mascara(Valor, 0, False, 0)
            End With

            Panel1.Controls.Add(lblDynamic)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmRetiradaCaixa.AddNewLabelValor")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a runtime Retirada box with the same handlers as the designer boxes. Its Tag holds
    ''' the row number that GetIndice reads; idx is the position before compaction, used only for
    ''' the partial-withdrawal flag.
    ''' </summary>
    Private Sub AddNewTextBox(ByVal Numero As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal Valor As Decimal, ByVal idx As Integer)

        Dim txtDynamic As TextBox

        Try

            txtDynamic = New TextBox()
            With txtDynamic
                .Name = "Retirada_" & Numero.ToString("000")
                .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                .Font = New Font("Verdana", 16.0F, FontStyle.Bold)
                .TextAlign = HorizontalAlignment.Right
                .Size = New System.Drawing.Size(166, 33)
                .ForeColor = Color.Black
                .BackColor = Color.FromArgb(CInt(CByte(192)), CInt(CByte(255)), CInt(CByte(255)))
                .Location = New Point(X, Y)
                .TabIndex = Numero
                .Tag = Numero
                ' A supply starts empty, while a withdrawal starts at the full accumulated amount.
                .Text = If(mbOpcaoRetirada, Converte.Mascara(Valor, 0, False, 0), String.Empty)
                .ReadOnly = Not aRetiradaParcial(idx)
            End With

            Panel1.Controls.Add(txtDynamic)
            ' Handlers are attached after the initial Text is set, so the Saldo label built next
            ' to this box keeps the 0 it was given.
            AddHandler txtDynamic.KeyDown, AddressOf Retirada_KeyDown
            AddHandler txtDynamic.KeyPress, AddressOf Retirada_KeyPress
            AddHandler txtDynamic.Leave, AddressOf Retirada_Leave
            AddHandler txtDynamic.TextChanged, AddressOf Retirada_TextChanged

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmRetiradaCaixa.AddNewTextBox")
        End Try

    End Sub

#End Region

#Region "TEXTBOX RETIRADA"

    ''' <summary>
    ''' Enter moves focus to the next control, like Tab.
    ''' </summary>
    Private Sub Retirada_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Retirada_000.KeyDown, Retirada_001.KeyDown, Retirada_002.KeyDown, Retirada_003.KeyDown, Retirada_004.KeyDown, Retirada_005.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Each typed key is passed to SoNumero and then to SoUmaDecimal along with the box's current
    ''' text.
    ''' </summary>
    Private Sub Retirada_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Retirada_000.KeyPress, Retirada_001.KeyPress, Retirada_002.KeyPress, Retirada_003.KeyPress, Retirada_004.KeyPress, Retirada_005.KeyPress
        SoNumero(e.KeyChar, 1, "")
        SoUmaDecimal(e.KeyChar, CType(sender, TextBox).Text)
    End Sub

    ''' <summary>
    ''' Reformats the amount when the box loses focus, then rejects a withdrawal larger than the
    ''' accumulated value by restoring the full amount and refocusing.
    ''' </summary>
    Private Sub Retirada_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Retirada_000.Leave, Retirada_001.Leave, Retirada_002.Leave, Retirada_003.Leave, Retirada_004.Leave, Retirada_005.Leave
        ' Setting Text fires Retirada_TextChanged first, so the Saldo label read below already
        ' reflects the reformatted amount.
        CType(sender, TextBox).Text = Converte.Mascara(CType(sender, TextBox).Text, 0, True, 0)

        Dim iIndice As Integer
        Dim sAcumulado As String
        Dim dSaldo As Decimal = 0

        sAcumulado = String.Empty
        iIndice = GetIndice(sender)

        Dim ctrl As Control
        For Each ctrl In Panel1.Controls
            If TypeOf ctrl Is Label Then
                If ctrl.Name.Equals("Acumulado_" & iIndice.ToString("000")) Then
                    sAcumulado = ctrl.Text
                ElseIf ctrl.Name.Equals("Saldo_" & iIndice.ToString("000")) Then
                    dSaldo = Converte.CToDec(ctrl.Text)
                End If
            End If
        Next

        ' Example: accumulated 150 with 200 typed gives a Saldo of -50, so the box goes back to
        ' 150.
        If mbOpcaoRetirada AndAlso dSaldo < 0 Then
            MessageBox.Show(My.Resources.F39_MSG_VALOR_RETIRADA_MAIOR, My.Resources.ALL_TIT_ERRO, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CType(sender, TextBox).Text = sAcumulado
            CType(sender, TextBox).Focus()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the row's Saldo label from its Acumulado label. If the Tag cannot be read,
    ''' GetIndice gives -1, no label matches, and nothing is updated.
    ''' </summary>
    Private Sub Retirada_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Retirada_000.TextChanged, Retirada_001.TextChanged, Retirada_002.TextChanged, Retirada_003.TextChanged, Retirada_004.TextChanged, Retirada_005.TextChanged
        Try
            'Calcular o novo saldo.
            Dim iIndice As Integer = GetIndice(sender)
            Dim ctrl As Control
            Dim dAcumulado As Decimal = 0

            'Obter o Valor Acumulado do Item.
            For Each ctrl In Panel1.Controls
                If TypeOf ctrl Is Label AndAlso ctrl.Name.Equals("Acumulado_" & iIndice.ToString("000")) Then
                    dAcumulado = Converte.CToDec(ctrl.Text)
                    Exit For
                End If
            Next

            Dim dRetirada As Decimal
            dRetirada = Converte.CToDec(CType(sender, TextBox).Text)

            ' A withdrawal lowers the balance and a supply raises it: with 150 accumulated,
            ' entering 100 gives 50 for a withdrawal and 250 for a supply.
            If mbOpcaoRetirada Then dRetirada = -1 * dRetirada

            'Obter o objeto Saldo apontando para o item respectivo, conforme TAG.
            'Atribuir ao Saldo, o valor com sinal invertido da RETIRADA.
            For Each ctrl In Panel1.Controls
                If TypeOf ctrl Is Label AndAlso ctrl.Name.Equals("Saldo_" & iIndice.ToString("000")) Then
                    ctrl.Text = Converte.Mascara(dAcumulado + dRetirada, 0, False, 0)
                    Exit For
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmRetiradaCaixa.Retirada_TextChanged")
        End Try
    End Sub

#End Region

#Region "BOTÕES"

    ''' <summary>
    ''' Asks for confirmation and processes only when at least one box holds a positive amount.
    ''' </summary>
    Private Sub Aceitar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceitar_Button.Click
        If DadosOk() Then
            ProcessarRetirada(mbOpcaoRetirada)
        Else
            MessageBox.Show(My.Resources.F39_MSG_CAMPO_SEM_VALOR, My.Resources.F39_TIT_CAMPO_SEM_VALOR, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True as soon as any Retirada box holds at least one cent. If the loop ends without
    ''' that, the last value read is 0.009 or less, so the result is False, including when there are
    ''' no boxes.
    ''' </summary>
    Private Function DadosOk() As Boolean
        Dim ctrl As Control
        Dim Retirada As Decimal = 0

        For Each ctrl In Panel1.Controls
            If TypeOf ctrl Is TextBox AndAlso ctrl.Name.Contains("Retirada_") Then
                Retirada = Converte.CToDec(ctrl.Text)
                If Retirada > 0.009 Then Exit For
            End If
        Next

        Return Retirada > 0.009

    End Function

    ''' <summary>
    ''' Returns -1 when the sender's Tag is missing or not numeric.
    ''' </summary>
    Private Function GetIndice(ByVal sender As Object) As Integer
        Dim idx As Integer = -1
        Try
            idx = CInt(CType(sender, TextBox).Tag)
        Catch ex As Exception
        End Try
        Return idx
    End Function

    Private Function NomeItem(ByVal idx As Integer) As String
        Dim sNome As String = String.Empty
        sNome = aNomeItem(idx)
        Return sNome
    End Function

    ''' <summary>
    ''' The lookups below find a row's control by its formatted name and return 0 when no such
    ''' control exists.
    ''' </summary>
    Private Function ValorRetirada(ByVal idx As Integer) As Decimal
        Dim valor As Decimal = 0
        Dim ctrl As Control
        For Each ctrl In Panel1.Controls
            If TypeOf ctrl Is TextBox AndAlso ctrl.Name.Equals("Retirada_" & idx.ToString("000")) Then
                valor = Converte.CToDec(ctrl.Text)
            End If
        Next

        Return valor
    End Function

    Private Function ValorAcumulado(ByVal idx As Integer) As Decimal
        Dim valor As Decimal = 0
        Dim ctrl As Control
        For Each ctrl In Panel1.Controls
            If TypeOf ctrl Is Label AndAlso ctrl.Name.Equals("Acumulado_" & idx.ToString("000")) Then
                valor = Converte.CToDec(ctrl.Text)
            End If
        Next

        Return valor
    End Function

    Private Function ValorSaldo(ByVal idx As Integer) As Decimal
        Dim valor As Decimal = 0
        Dim ctrl As Control
        For Each ctrl In Panel1.Controls
            If TypeOf ctrl Is Label AndAlso ctrl.Name.Equals("Saldo_" & idx.ToString("000")) Then
                valor = Converte.CToDec(ctrl.Text)
            End If
        Next
        Return valor
    End Function

    ''' <summary>
    ''' Once confirmed, the Accept button stays disabled for the life of the form. Steps run in this
    ''' order: print the report, shift history rows 1 to 32 and 41 to 72 down one slot, write this
    ''' movement into row 41, and update the totals in row 1. The Retirada boxes are then locked.
    ''' </summary>
    Private Sub ProcessarRetirada(ByVal bOpcaoRetirada As Boolean)

        'SaldoCaixa.Id = 1 
        'SaldoCaixa.Id = 41
        'Salvar "Retirada" na tabela "SaldoCaixa", depois transferir valores de Id = 1 p/ 41 e gravar 1
        'Imprimir Listagem de Retirada de caixa

        Dim sSql As String
        Dim sCampoDestino As String
        Dim sTitulo As String
        Dim sMsg As String
        Dim i As Integer
        Dim dValorOriginal As Decimal = 0
        Dim dUltima, dUltimaAnterior As Date
        dUltima = Now()

        If bOpcaoRetirada Then
            sTitulo = My.Resources.F39_TIT_RETIRADA
        Else
            sTitulo = My.Resources.F39_TIT_SUPRIMENTO
        End If

        sMsg = My.Resources.F39_MSG_CONF_PROCESSAMENTO
        sMsg = String.Format(sMsg, sTitulo, dUltima, vbCrLf + vbCrLf)

        ' The default button is "No", so pressing Enter cancels.
        If MessageBox.Show(sMsg, sTitulo, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        Aceitar_Button.Enabled = False
        dUltima = Now()

        Try

            m_Cn.Open()

            'Obter dados atuais para registro de SaldoCaixa = 41
            sSql = "SELECT * FROM SaldoCaixa WHERE Id = 1"
            Dim dt As DataTable = GetDataTable(m_Cn, sSql)
            ' When UltimaRetirada is null, Field(Of Date) throws and the report period falls back
            ' to starting a day ago.
            dUltimaAnterior = DateAdd(DateInterval.Day, -1, Today())
            Dim drNew As DataRow

            Try
                dUltimaAnterior = dt.Rows(0).Field(Of Date)("UltimaRetirada")
            Catch ex As Exception
            End Try

            'Montar relatório de retirada de caixa antes de atualizar arquivos.
            sMsg = My.Resources.F39_MSG_PREPARE_IMPRESSORA.Trim & Space(1) & sTitulo

            Dim NomeCompleto() As String
            Dim AcumRetirada() As Decimal
            Dim ValorRetirado() As Decimal

            ' The report is built from the screen values before any table is changed; cancelling
            ' skips only printing, not the save.
            If MessageBox.Show(sMsg, My.Resources.F39_TIT_IMPRIMIR, MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then

                ' Sized with upper bound miQuantReg, one entry per row on screen.
                ReDim NomeCompleto(miQuantReg), AcumRetirada(miQuantReg), ValorRetirado(miQuantReg)

                For i = 0 To miQuantReg
                    NomeCompleto(i) = NomeItem(i)
                    AcumRetirada(i) = ValorAcumulado(i)
                    ValorRetirado(i) = ValorRetirada(i)
                Next

                Dim RelatorioRetirado As New Relatorios

                RelatorioRetirado.RelatorioRetiradaCaixa(NomeCompleto, AcumRetirada, ValorRetirado, DateAdd(DateInterval.Second, 1, dUltimaAnterior), dUltima, bOpcaoRetirada)

                RelatorioRetirado = Nothing

            End If

            ' Row 1 is never overwritten by the shift, so the copy in dt read above is still
            ' current and can be saved afterwards.
            TransfereDadosCaixa(1)
            TransfereDadosCaixa(2)

            'Obter PrimeiroMVTO
            sSql = "SELECT * FROM SaldoCaixa WHERE Id = 41"
            Dim dtSaldoCaixa41 As DataTable = GetDataTable(m_Cn, sSql)
            Dim chave() As String = {"Id"}

            Dim SomaTotal As Decimal = 0

            ' After the shift, row 42 holds the previous movement and row 41 is overwritten with
            ' this one.
            drNew = dtSaldoCaixa41.Rows(0)

            Try
                ' If a movement date in row 1 is null, the conversion throws and row 41 keeps
                ' whatever dates it already had.
                drNew.Item("PrimeiroMovimento") = DataStr(CDate(dt.Rows(0).Item("PrimeiroMovimento")), True, False, False)
                drNew.Item("UltimoMovimento") = DataStr(CDate(dt.Rows(0).Item("UltimoMovimento")), True, False, False)
            Catch ex As Exception
            End Try
            drNew.Item("UltimaRetirada") = DataStr(dUltima, True, False, False)

            'Atribuir dados da RETIRADA (TextBox) para a tabela "SaldoCaixa". Registro = 41
            SomaTotal = 0

            ' Items not shown on screen have no movement in this operation.
            For Each dcValor As DataColumn In dtSaldoCaixa41.Columns
                ' Every Valor column is zeroed first so items not shown on screen record no
                ' movement.
                If dcValor.ColumnName.StartsWith("Valor") Then
                    drNew.Item(dcValor.ColumnName) = 0D
                End If
            Next

            ' Withdrawals are stored as negatives and supplies as positives, so a withdrawal of
            ' 100 writes -100 and Soma adds the signed amounts.
            For i = 0 To miQuantReg
                dValorOriginal = Me.ValorRetirada(i)
                If bOpcaoRetirada Then dValorOriginal = -1 * dValorOriginal
                sCampoDestino = "Valor" & aIdItem(i).ToString("00")
                drNew.Item(sCampoDestino) = dValorOriginal '50 <- Crédito:   -1 * retirada <- Débito.
                SomaTotal += dValorOriginal
            Next

            drNew.Item("Soma") = SomaTotal
            drNew = Nothing

            SalvaDataTable(m_Cn, dtSaldoCaixa41, "SaldoCaixa", Nothing, chave, Nothing)

            'Ler registro 1 (Todos os valores a serem retirados)
            'Alimentar tabela - registro = 1
            Dim dr As DataRow = dt.Rows(0)
            SomaTotal = 0

            ' For a withdrawal the amount is subtracted from row 1, and for a supply the negated
            ' amount is subtracted, which adds it: 150 becomes 50 or 250 for an amount of 100.
            For i = 0 To miQuantReg
                dValorOriginal = Me.ValorRetirada(i)
                If Not bOpcaoRetirada Then dValorOriginal = -1 * dValorOriginal
                sCampoDestino = "Valor" & aIdItem(i).ToString("00")
                ' Soma here adds only the columns of the items on screen after the update.
                dr.Item(sCampoDestino) = dr.Field(Of Decimal)(sCampoDestino) - dValorOriginal
                SomaTotal += dr.Field(Of Decimal)(sCampoDestino)
            Next

            dr.Item("Soma") = SomaTotal

            If bOpcaoRetirada Then
                Try
                    ' Only after a withdrawal: a zero Soma clears the movement dates, and the
                    ' withdrawal time becomes the start of the next period shown in
                    ' CarregaValores.
                    If SomaTotal = 0 Then
                        dr.Item("PrimeiroMovimento") = DBNull.Value
                        dr.Item("UltimoMovimento") = DBNull.Value
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Conversão inválida Data = DBNull -> ProcessaRetirada")
                End Try
                dr.Item("UltimaRetirada") = DataStr(dUltima, True, False, False)
            End If

            dr = Nothing

            SalvaDataTable(m_Cn, dt, "SaldoCaixa", Nothing, chave, Nothing)

            dt.Dispose()
            dtSaldoCaixa41.Dispose()

            m_Cn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmRetiradaCaixa.ProcessaRetirada")
        End Try


        'Travar campo RETIRADA para ReadOnly.
        Try
            ' Runs even when the save failed, so no box can be edited again in this form.
            Dim ctrl As Control
            For i = 0 To miQuantReg
                For Each ctrl In Panel1.Controls
                    If TypeOf ctrl Is TextBox AndAlso ctrl.Name.Equals("Retirada_" & i.ToString("000")) Then
                        CType(ctrl, TextBox).ReadOnly = True
                    End If
                Next
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmRetiradaCaixa.ProcessaRetirada -> TravaCampos")
        End Try

        Cancelar_Button.Focus()

        sMsg = My.Resources.F39_PROCESSADO_OPERACAO
        sMsg = String.Format(sMsg, sTitulo)
        MessageBox.Show(sMsg, sTitulo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

    ''' <summary>
    ''' Opcao 1 works on rows 1 to 32 and Opcao 2 on rows 41 to 72. Each row's non-Id columns are
    ''' copied into the next row, so row 2 receives row 1's values and the last row's old values are
    ''' dropped.
    ''' </summary>
    Private Sub TransfereDadosCaixa(ByVal Opcao As Integer)
        Dim sSQL As String
        If Opcao = 1 Then
            sSQL = "SELECT * FROM SaldoCaixa WHERE Id BETWEEN 1 AND 32 ORDER BY Id ASC"
        Else
            sSQL = "SELECT * FROM SaldoCaixa WHERE Id BETWEEN 41 AND 72 ORDER BY Id ASC"
        End If

        Dim dt, dtold As DataTable
        Dim i As Integer
        Dim dc As DataColumn
        Dim Key() As String

        Try
            dt = New DataTable
            dt = GetDataTable(m_Cn, sSQL)

            dtold = New DataTable
            dtold = GetDataTable(m_Cn, sSQL)

            ' Values are read from dt and written into the separate copy dtold, so no source row
            ' is overwritten before it has been copied.
            For i = dt.Rows.Count - 2 To 0 Step -1
                For Each dc In dt.Columns
                    If Not dc.ColumnName.Equals("Id") Then
                        dtold.Rows(i + 1).Item(dc.ColumnName) = dt.Rows(i).Item(dc.ColumnName)
                    End If
                Next
            Next

            Dim cp() As String = {"Id"}
            Key = cp

            ' Rows are saved by the "Id" key; the first row of the range is never written, only
            ' read.
            SalvaDataTable(m_Cn, dtold, "SaldoCaixa", Nothing, Key, Nothing)

            dt.Dispose()
            dtold.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmRetiradaCaixa.TransfereDadosCaixa")
        End Try
    End Sub

#End Region

End Class
