' Handles the entry of products on one account's order screen. LerDadosConta loads the account
' header from Contas. A product is found by typed code or barcode, either in the database
' (LerProduto) or in the product list (LerProdutoListView), and the lookup sets mdtProduto,
' mbProdutoExiste, mbPrecoZero and mbIncideTxServico. Incluir_Button_Click checks those values
' with DadosOK, adds the item through IncluiProdutoConta, then reloads items and totals through
' LerComanda. An on-screen keypad sends keystrokes into whichever of the code, quantity or price
' boxes has focus. Methods that query open m_Cn only when it is closed, and close it only if they
' opened it.
Imports System.Data.OleDb
Imports System.Windows

Partial Public Class frmComanda1
    Inherits System.Windows.Forms.Form

#Region "MÉTODOS"

    ''' <summary>
    ''' Ler os dados referente a conta
    ''' </summary>
    Private Sub LerDadosConta(Optional ByRef QuantidadePessoas As Int32 = 1)
        ' Records whether this method opened the connection, so that it closes only what it opened
        ' and leaves a caller's open connection open.
        Dim bFechaConexao As Boolean = False

        If m_Cn.State <> ConnectionState.Open Then
            m_Cn.Open()
            bFechaConexao = True
        End If

        Dim sb As New Text.StringBuilder
        With sb
            .Append("SELECT Nome, TaxaServico, Impressa, FecharConta, NumeroCupom, ")
            .Append("QuantPessoas, Adiantamento ")
            .Append("FROM Contas ")
            .Append("WHERE Id_Conta = @Id_Conta")
        End With
        Dim dr As OleDbDataReader

        Try
            ' The parameter is passed as a name followed by its value in one object array.
            dr = GetDataReader(m_Cn, sb.ToString, New Object() {"@Id_Conta", mi_IdConta})
            ' When no row matches, the fields keep their previous values and QuantidadePessoas
            ' keeps whatever the caller passed in (1 by default).
            If dr.Read Then
                msNomeConta = dr("Nome").ToString
                mbCupomImpresso = dr("Impressa")
                mbFecharConta = dr("FecharConta")
                miNumeroCupom = CToInt(dr("NumeroCupom"), 0)
                msTaxaServico = CToSng(dr("TaxaServico"))
                mdAdiantamento = CToDec(dr("Adiantamento"))
                ' QuantidadePessoas is ByRef, so the caller receives the stored head count; a null
                ' or 0 becomes 0 through CToInt and is then raised to 1.
                QuantidadePessoas = CToInt(dr("QuantPessoas"), 0)

                'NÃO PERMITE MENOR QUE 1
                If QuantidadePessoas <= 0 Then
                    QuantidadePessoas = 1
                End If
            End If
            dr.Close()

            ApresentaDadosContaeGarcom()

        Catch ex As Exception
            ' Errors are shown but not rethrown, and the connection close below still runs because
            ' it sits outside the Try.
            MessageBox.Show(ex.Message, "frmComanda1.LerDadosConta")
        End Try

        If bFechaConexao Then
            m_Cn.Close()
        End If
    End Sub

#End Region

#Region "CÓDIGO DO PRODUTO"

    ''' <summary>
    ''' Verifica a tecla teclada
    ''' </summary>
    Private Sub CodigoProduto_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles CodigoProduto_TextBox.KeyPress
        ' In barcode mode every character is accepted, because LerProduto treats long or
        ' non-numeric input as a barcode.
        If Not mbUsarCodBarraProd Then
            'NÃO USAR CÓDIGO DE BARRA
            'ASSIM, OS VALORES DEVEM SER NUMÉRICO
            Call SoNumero(e.KeyChar, 0, "")
        End If
    End Sub

    ''' <summary>
    ''' Controla os caracteres do campo
    ''' </summary>
    Private Sub Quantidade_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Quantidade_TextBox.KeyPress
        ' Quantity and price use the same two filters in this order; the box's current text is
        ' passed so SoUmaDecimal can see what is already typed.
        Call SoNumero(e.KeyChar, 1, "")
        Call SoUmaDecimal(e.KeyChar, CType(sender, TextBox).Text)
    End Sub

    ''' <summary>
    ''' Controla os caracteres do campo
    ''' </summary>
    Private Sub Preco_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Preco_TextBox.KeyPress
        Call SoNumero(e.KeyChar, 1, "")
        Call SoUmaDecimal(e.KeyChar, CType(sender, TextBox).Text)
    End Sub


    Private Sub CodigoProduto_TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodigoProduto_TextBox.TextChanged
        ' In numeric mode every keystroke looks the code up in the list view, with no database
        ' query; in barcode mode the lookup waits for LostFocus, which calls LerProduto.
        If Not mbUsarCodBarraProd AndAlso CodigoProduto_TextBox.Text.Length > 0 Then
            Call LerProdutoListView(CodigoProduto_TextBox.Text)
        End If
    End Sub

    Private Sub Quantidade_TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Quantidade_TextBox.TextChanged
        Call CalculaValorProduto()
    End Sub

    Private Sub Preco_TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preco_TextBox.TextChanged
        Call CalculaValorProduto()
    End Sub


    Private Sub CalculaValorProduto()
        Dim sVal As String

        Try
            ' Example: quantity 2 and price 3.50 give 7.00, shown with the current culture's
            ' separators; blank or non-numeric text throws and the label is cleared.
            sVal = Math.Round((CDbl(Quantidade_TextBox.Text) * CDec(Preco_TextBox.Text)), 2).ToString("###,###,##0.00")
        Catch ex As Exception
            sVal = String.Empty
        End Try

        ValorProduto_Label.Text = sVal
    End Sub

    ''' <summary>
    ''' Ativa a pesquisa de produtos
    ''' </summary>
    Private Sub PesquisaProdutos_Button_Click(sender As Object, e As EventArgs) Handles PesquisaProdutos_Button.Click
        ' Toggles the list: a visible list is closed and a hidden one is opened.
        Call AtivaPesquisaProduto(Not Produtos_ListView.Visible)
    End Sub


    ''' <summary>
    ''' [ENTER] Pesquisa o produto
    ''' [seta para baixo] Vai para a quantidade
    ''' </summary>
    Private Sub CodigoProduto_TextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CodigoProduto_TextBox.KeyDown
        ' Enter on an empty code opens the product search; with a code, Enter acts as Tab, and
        ' leaving the box fires LostFocus, which reads the product. SuppressKeyPress stops the
        ' Enter key from reaching the box.
        If e.KeyCode = Keys.Enter Then
            If CodigoProduto_TextBox.Text.Trim.Length = 0 Then
                PesquisaProduto_TextBox.Focus()
                Call PesquisaProdutos_Button.PerformClick()
            Else
                SendKeys.Send("{TAB}")
                If e.KeyCode = Keys.Enter Then
                    e.SuppressKeyPress = True
                End If
            End If
        ElseIf e.KeyCode = Keys.Down AndAlso mbProdutoExiste Then
            Quantidade_TextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter acts as Tab in the quantity, price and service-charge boxes, and Up arrow returns to
    ''' the product code.
    ''' </summary>
    Private Sub AvancaCampo_KeyDown(sender As Object, e As KeyEventArgs) Handles Quantidade_TextBox.KeyDown, Preco_TextBox.KeyDown, TaxaServico_TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
            End If
        ElseIf e.KeyCode = Keys.Up Then
            CodigoProduto_TextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Quando recebe o foco
    ''' </summary>
    Private Sub Incluir_Button_Enter(sender As Object, e As EventArgs) Handles Incluir_Button.Enter
        ' Normalizes the price whenever the include button gains focus, so the click handler,
        ' which focuses the button first, always sees a formatted price.
        Call FormataPreco()
    End Sub

    ''' <summary>
    ''' Quando recebe o foco
    ''' </summary>
    Private Sub Incluir_Button_GotFocus(sender As Object, e As EventArgs) Handles Incluir_Button.GotFocus, Sair_Button.GotFocus, Salva_Button.GotFocus, Cancela_Button.GotFocus
        CType(sender, Button).BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Quando perde o foco
    ''' </summary>
    Private Sub Incluir_Button_LostFocus(sender As Object, e As EventArgs) Handles Incluir_Button.LostFocus, Sair_Button.LostFocus, Salva_Button.LostFocus, Cancela_Button.LostFocus
        CType(sender, Button).BackColor = Color.LightGray
    End Sub


    Private Sub Preco_TextBox_GotFocus(sender As Object, e As EventArgs) Handles Preco_TextBox.GotFocus
        ' The price box is read-only for products with a nonzero price, so focus skips straight to
        ' the include button; only zero-price products stop here.
        If Not mbPrecoZero Then
            Incluir_Button.Focus()
        End If
    End Sub

    Private Sub CodigoProduto_TextBox_LostFocus(sender As Object, e As EventArgs) Handles CodigoProduto_TextBox.LostFocus
        ' An empty code clears mbProdutoExiste, so DadosOK will reject the entry.
        If CodigoProduto_TextBox.Text.Length > 0 Then
            Call LerProduto(CodigoProduto_TextBox.Text)
        Else
            mbProdutoExiste = False
            Exit Sub
        End If
    End Sub

    Private Sub Quantidade_TextBox_GotFocus(sender As Object, e As EventArgs) Handles Quantidade_TextBox.GotFocus
        ' Moving to quantity closes the search list so it does not cover the form.
        If Produtos_ListView.Visible Then
            AtivaPesquisaProduto(False)
        End If
    End Sub

    Private Sub FormataPreco()
        Dim dPreco As Decimal = 0

        Try
            ' Blank or invalid text leaves 0, so the box always ends up formatted (0 becomes
            ' "0.00" in the culture's format), and DadosOK then rejects a zero price.
            dPreco = Math.Round(CDec(Preco_TextBox.Text), 2)
        Catch ex As Exception
            'Nada
        End Try

        Preco_TextBox.Text = dPreco.ToString("###,###,##0.00")
    End Sub

#End Region

#Region "TECLADO VIRTUAL"

    Private Sub ConfiguraTecladoVirtual()
        'CONFIGURA O SIMBOLO DECIMAL DE ACORDO COM O CULTURE
        Dim cDecimal As Char
        ' Detects the culture: where comma is a group separator, "5,25" converts to 525 and the
        ' decimal key must be "."; where comma is the decimal separator, it converts to 5.25 and
        ' the key is ",".
        If CType("5,25", Decimal) = 525 Then
            cDecimal = "."c
        Else
            cDecimal = ","c
        End If

        'Button10 é usado para apresentar o decimal
        Button10.Text = cDecimal
        ' Button_Click sends the Tag, so the decimal key types the detected separator.
        Button10.Tag = cDecimal

        'CONTROLES QUE ESCONDEM O TECLADO AO RECEBER O FOCO
        AddHandler PesquisaProduto_TextBox.GotFocus, AddressOf EscondeTecladoVirtual_GotFocus
        AddHandler Incluir_Button.GotFocus, AddressOf EscondeTecladoVirtual_GotFocus
        AddHandler Sair_Button.GotFocus, AddressOf EscondeTecladoVirtual_GotFocus
        AddHandler ToolStrip1.GotFocus, AddressOf EscondeTecladoVirtual_GotFocus

        'INCLUI EVENTO NOS NÚMEROS MAIS COMUNS, ENTRE OUTROS
        AddHandler Button0.Click, AddressOf Button_Click
        AddHandler Button1.Click, AddressOf Button_Click
        AddHandler Button2.Click, AddressOf Button_Click
        AddHandler Button3.Click, AddressOf Button_Click
        AddHandler Button4.Click, AddressOf Button_Click
        AddHandler Button5.Click, AddressOf Button_Click
        AddHandler Button6.Click, AddressOf Button_Click
        AddHandler Button7.Click, AddressOf Button_Click
        AddHandler Button8.Click, AddressOf Button_Click
        AddHandler Button9.Click, AddressOf Button_Click
        AddHandler Button10.Click, AddressOf Button_Click
        AddHandler BackSpace_Button.Click, AddressOf BackSpace_Button_Click
        AddHandler Clear_Button.Click, AddressOf Clear_Button_Click
        AddHandler Hide_Button.Click, AddressOf Hide_Button_Click
        AddHandler Enter_Button.Click, AddressOf Enter_Button_Click
        AddHandler CodigoProduto_TextBox.Enter, AddressOf CodigoProduto_TextBox_Enter
        AddHandler Quantidade_TextBox.Enter, AddressOf Quantidade_TextBox_Enter
        AddHandler Preco_TextBox.Enter, AddressOf Preco_TextBox_Enter

        'INCLUI EVENTO PARA TEXTBOX
        AddHandler CodigoProduto_TextBox.Click, AddressOf Campos_TextBox_Click
        AddHandler Quantidade_TextBox.Click, AddressOf Campos_TextBox_Click
        AddHandler Preco_TextBox.Click, AddressOf Campos_TextBox_Click
    End Sub

    Private Sub Campos_TextBox_Click(sender As Object, e As EventArgs)
        If Not Teclado_Panel.Visible Then
            If CodigoProduto_TextBox.Focused Then
                ' Only the focused box is handled, so the keypad appears at that box's position.
                CodigoProduto_TextBox_Enter(CodigoProduto_TextBox, New EventArgs)
            ElseIf Quantidade_TextBox.Focused Then
                Quantidade_TextBox_Enter(Quantidade_TextBox, New EventArgs)
            ElseIf Preco_TextBox.Focused Then
                Preco_TextBox_Enter(Preco_TextBox, New EventArgs)
            End If
        End If
    End Sub

    Private Sub CodigoProduto_TextBox_Enter(sender As Object, e As EventArgs)
        ' Code and quantity share one keypad position at (18, 153); price uses (230, 153).
        Call Me.ApresentaTecladoVirtual(18, 153)
    End Sub

    Private Sub Quantidade_TextBox_Enter(sender As Object, e As EventArgs)
        Call Me.ApresentaTecladoVirtual(18, 153)
    End Sub

    Private Sub Preco_TextBox_Enter(sender As Object, e As EventArgs)
        Call Me.ApresentaTecladoVirtual(230, 153)
    End Sub

    Private Sub ApresentaTecladoVirtual(x As Integer, y As Integer)
        'MUDA A ALTURA DEVIDO O TECLADO APARECER
        'ISTO É FEITO DEVIDO AS TELAS DE 800X600
        If Me.Height < HEIGHT_MIN_TECLADO_VIRTUAL Then Me.Height = HEIGHT_MIN_TECLADO_VIRTUAL

        Teclado_Panel.Location = New Point(x, y)
        ' The keypad is never shown while the product list is visible.
        Teclado_Panel.Visible = Not Produtos_ListView.Visible
    End Sub

    Private Sub EscondeTecladoVirtual_GotFocus(sender As Object, e As EventArgs)
        Teclado_Panel.Visible = False
    End Sub

    Private Sub Button_Click(sender As Object, e As EventArgs)
        Dim oLabel As Label = CType(sender, Label)
        ' Example: Tag "7" gives "{7}"; the braces make SendKeys type the character literally,
        ' which also covers "." and ",".
        Dim sVal As String = "{" & oLabel.Tag.ToString.Trim & "}"

        'ENVIA O CARACTER
        SendKeys.Send(sVal)
    End Sub

    Private Sub BackSpace_Button_Click(sender As Object, e As EventArgs)
        Dim oText As TextBox = TextBoxEmFoco()

        If oText IsNot Nothing Then
            With oText
                Dim Tamanho As Int32 = .TextLength
                If Tamanho > 0 Then
                    ' Removes the last character wherever the caret is, then FocoCampo puts the
                    ' caret back at the end.
                    .Text = .Text.Substring(0, Tamanho - 1)
                    Call FocoCampo(oText, False)
                End If
            End With
        End If
    End Sub

    Private Sub Enter_Button_Click(sender As Object, e As EventArgs)
        ' Follows the same order as the keyboard: code, then quantity, then price only for
        ' zero-price products, then the include button.
        If CodigoProduto_TextBox.Focused Then
            Quantidade_TextBox.Focus()
        ElseIf Quantidade_TextBox.Focused Then
            If mbPrecoZero Then
                Preco_TextBox.Focus()
            Else
                Incluir_Button.Focus()
            End If
        ElseIf Preco_TextBox.Focused Then
            Incluir_Button.Focus()
        End If
    End Sub

    Private Sub Clear_Button_Click(sender As Object, e As EventArgs)
        Dim oText As TextBox = Nothing
        oText = TextBoxEmFoco()
        If oText IsNot Nothing Then
            ' Clearing fires TextChanged, so clearing quantity or price also clears the line value
            ' label.
            oText.Text = ""
        End If
    End Sub

    Private Sub Hide_Button_Click(sender As Object, e As EventArgs)
        Teclado_Panel.Visible = False
    End Sub

    Private Sub FocoCampo(ByRef oTextBox As TextBox, Optional StartZero As Boolean = False)
        If oTextBox IsNot Nothing Then
            oTextBox.Focus()
            ' All callers shown pass False, which puts the caret after the last character.
            If StartZero Then
                oTextBox.SelectionStart = 0
            Else
                oTextBox.SelectionStart = oTextBox.TextLength
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when none of the three entry boxes has focus; callers check for this before
    ''' using the result.
    ''' </summary>
    Private Function TextBoxEmFoco() As TextBox
        Dim oText As TextBox = Nothing

        If CodigoProduto_TextBox.Focused Then
            oText = CodigoProduto_TextBox
        ElseIf Quantidade_TextBox.Focused Then
            oText = Quantidade_TextBox
        ElseIf Preco_TextBox.Focused Then
            oText = Preco_TextBox
        End If

        Return oText
    End Function

    Private Sub VScrollBar1_ValueChanged(sender As Object, e As EventArgs) Handles VScrollBar1.ValueChanged
        'CAMPO DO EVENTO VALUECHANGED
        Static _FieldValueChanged As Int32 = 0

        Quantidade_TextBox.Text = AddVScrollBar.ValueChanged(VScrollBar1, _FieldValueChanged, Quantidade_TextBox.Text)
    End Sub

#End Region


#Region "PESQUISA DE PRODUTOS"

    Private Sub Produtos_ListView_Click(sender As Object, e As EventArgs) Handles Produtos_ListView.Click
        Try
            ' The item's Tag holds the product code and its Text the name. PerformClick closes the
            ' list (AtivaPesquisaProduto(False) focuses the code box), and the Tab then fires the
            ' code box's LostFocus, which reads the product. With nothing selected,
            ' SelectedItems(0) throws and the error is ignored.
            CodigoProduto_TextBox.Text = Produtos_ListView.SelectedItems(0).Tag.ToString
            PesquisaProduto_TextBox.Text = Produtos_ListView.SelectedItems(0).Text
            Call PesquisaProdutos_Button.PerformClick()
            CodigoProduto_TextBox.Focus()
            SendKeys.Send("{TAB}")
        Catch ex As Exception
            'Nada
        End Try
    End Sub

    Private Sub Produtos_ListView_KeyDown(sender As Object, e As KeyEventArgs) Handles Produtos_ListView.KeyDown
        ' Runs the same path as a click only when the key value equals kTamMaxCampoCodProd.
        If e.KeyValue = kTamMaxCampoCodProd Then Call Produtos_ListView_Click(sender, New EventArgs)
    End Sub

    Private Sub PesquisaProduto_TextBox_TextChanged(sender As Object, e As EventArgs)
        ' Any error in this handler is skipped, so the list simply keeps its current selection.
        On Error Resume Next

        'ROTINA DE COMFIRMAÇÃO DO ESTADO DO CONTROLE
        If Not Produtos_ListView.Visible Then Produtos_ListView.Visible = True

        ' Selects and scrolls to the item that BuscaIndexItem finds for the typed text; -1 means
        ' no match and nothing changes.
        Dim i As Int32 = BuscaIndexItem(Produtos_ListView, PesquisaProduto_TextBox.Text)

        If i > -1 Then
            With Produtos_ListView
                .Items(i).Selected = True
                .Items(i).Focused = True
                .Items(i).EnsureVisible()
            End With
        End If
    End Sub

    Private Sub PesquisaProduto_TextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles PesquisaProduto_TextBox.KeyDown
        If e.KeyValue = Keys.Down Then Produtos_ListView.Focus()
    End Sub

    Private Sub PesquisaProduto_TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PesquisaProduto_TextBox.KeyPress
        On Error Resume Next

        ' When the key matches, a found item completes the name and runs the click path, and no
        ' match clears the search box; either way the key is swallowed so it never reaches the
        ' box.
        If Asc(e.KeyChar) = kTamMaxCampoCodProd Then
            If PesquisaProduto_TextBox.Text <> String.Empty Then
                Dim iX As Int32 = BuscaIndexItem(Produtos_ListView, PesquisaProduto_TextBox.Text)
                If iX > -1 Then
                    With Produtos_ListView
                        PesquisaProduto_TextBox.Text = .Items(iX).SubItems(0).Text
                        .Items(iX).Selected = True
                        .Items(iX).Focused = True
                        .Items(iX).EnsureVisible()

                        Produtos_ListView_Click(sender, New EventArgs)
                    End With
                Else
                    PesquisaProduto_TextBox.Text = String.Empty
                    PesquisaProduto_TextBox.Focus()
                End If
            End If

            e.KeyChar = Chr(0)
            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Para fins de teste, deixar Public
    ''' </summary>
    Public Sub AtivaPesquisaProduto(bVal As Boolean)
        ' Tooltips change with the mode, and focus goes to the search box when the list opens or
        ' back to the code box when it closes.
        Produtos_ListView.Visible = bVal
        If bVal Then
            ToolTip1.SetToolTip(PesquisaProdutos_Button, My.Resources.F20_TOOLTIP_PESQ_PROD_BUTTON_1)
            ToolTip1.SetToolTip(PesquisaProduto_TextBox, My.Resources.F20_TOOLTIP_PESQ_PROD_TEXT_1)
            PesquisaProduto_TextBox.Focus()
        Else
            ToolTip1.SetToolTip(PesquisaProdutos_Button, My.Resources.F20_TOOLTIP_PESQ_PROD_BUTTON_2)
            ToolTip1.SetToolTip(PesquisaProduto_TextBox, My.Resources.F20_TOOLTIP_PESQ_PROD_TEXT_2)
            CodigoProduto_TextBox.Focus()
        End If
    End Sub


#End Region

#Region "PRODUTO"

    ''' <summary>
    ''' O produto também pode ser inserido através de código de barra
    ''' </summary>
    Private Sub LerProduto(CodigoProduto As String)
        ' The trimmed value is used both to choose the column and as the parameter.
        CodigoProduto = CodigoProduto.Trim

        'VARIÁVEIS DO MÉTODO
        Dim Comando As String

        If mbUsarCodBarraProd Then
            'USANDO O CÓDIGO DE BARRA DO PRODUTO
            If CodigoProduto.Length > 6 OrElse Not IsNumeric(CodigoProduto) Then
                Comando = "p.CodigoBarra = @Id_Produto"
            Else
                Comando = "p.Id_Produto = @Id_Produto"
            End If
        Else
            'NÃO USAR CÓDIGO DE BARRA
            'ASSIM, OS VALORES DEVEM SER NUMÉRICO
            Comando = "p.Id_Produto = @Id_Produto"
        End If

        'MONTA COMANDO SQL
        Comando = "SELECT p.Id_Produto, p.Nome, u.Unidade, p.Preco, p.IncideTxServico, p.EnviarPedido, p.ObsPedido, p.Id_Local, p.Id_Grupo, p.ControlarEstoque, p.Estoque" & _
            " FROM Produtos AS p" & _
            " INNER JOIN Unidade_Medidas AS u ON u.Id_Un = p.Id_Un" & _
            " WHERE " & Comando

        'LIMPA O DATATABLE
        mdtProduto.Clear()

        'BUSCA NO BANCO DE DADOS - SIMPLES CONSULTA
        Dim bFechaConexao As Boolean = False
        If m_Cn.State <> ConnectionState.Open Then
            m_Cn.Open()
            bFechaConexao = True
        End If
        Try
            Using cmd As New OleDb.OleDbCommand
                'PARÂMETROS DE CONFIGURAÇÃO FIXOS
                cmd.Connection = m_Cn
                cmd.CommandType = CommandType.Text
                cmd.CommandText = Comando
                ' The code is passed as a string; OleDb binds parameters by position, and there is
                ' only one here.
                cmd.Parameters.AddWithValue("@Id_Produto", CodigoProduto)
                mdtProduto = GetDataTable(cmd)
            End Using
        Finally
            ' The connection is closed even on failure, but the exception is not caught and goes
            ' on to the caller.
            If bFechaConexao Then m_Cn.Close()
        End Try

        'REMOVE OS EVENTOS DO CONTROLE
        Call RemoveEvento(True)

        With mdtProduto
            If .Rows.Count > 0 Then
                ' The code box is rewritten with Id_Produto, so a scanned barcode becomes the
                ' product id that DadosOK and IncluiProdutoConta use.
                CodigoProduto_TextBox.Text = .Rows(0)("Id_Produto").ToString
                PesquisaProduto_TextBox.Text = .Rows(0)("Nome").ToString
                Label_Unidade.Text = .Rows(0)("Unidade").ToString

                ConfiguraSobreProduto(.Rows(0)("Preco"), .Rows(0)("IncideTxServico"))
                mbProdutoExiste = True
            Else
                PesquisaProduto_TextBox.Text = My.Resources.F20_MSG_PRODUTO_NAO_EXISTE
                mbProdutoExiste = False
            End If

            'LIBERA A OCUPAÇÃO DA MEMÓRIA
            Call .Dispose()
        End With

        'REINSERE EVENTOS
        Call RemoveEvento(False)

    End Sub

    Private Sub ConfiguraSobreProduto(oPreco As Object, oIncideTxServico As Object)
        '/////////// TAXA DE SERVIÇO /////////////
        Try
            ' A value that cannot convert, such as a null, counts as no service charge.
            mbIncideTxServico = CBool(oIncideTxServico)
        Catch ex As Exception
            mbIncideTxServico = False
        End Try

        If mbIncideTxServico Then
            TaxaServico_TextBox.Text = msTaxaServico.ToString
        Else
            'NÃO INCIDE TAXA DE SERVIÇO NESSE PRODUTO
            TaxaServico_TextBox.Text = "0"
        End If

        '/////////// PREÇO DO PRODUTO ////////////
        Dim dbPreco As Decimal = 0
        Try
            ' A price that cannot convert stays 0, so the product is treated as zero-price and its
            ' price must be typed.
            dbPreco = CDec(oPreco)
        Catch ex As Exception
            'Nada
        End Try

        'CONTROLAR OS VALORES DE R$ 0.00 , EXIGIR QUE PREÇO ZERO, INSIRA O VALOR DE VENDA
        mbPrecoZero = (dbPreco = 0)

        If mbPrecoZero Then
            Preco_TextBox.ForeColor = Color.Navy
        Else
            Preco_TextBox.ForeColor = Color.Maroon
        End If

        Preco_TextBox.ReadOnly = Not mbPrecoZero
        Preco_TextBox.TabStop = mbPrecoZero

        If mbPrecoZero Then
            ' For zero-priced products, the box is cleared so the sale price must be typed.
            Preco_TextBox.Text = String.Empty
        Else
            Preco_TextBox.Text = FormatoMonetario(dbPreco, 2)
        End If
    End Sub

    ''' <summary>
    ''' Reads from the list columns: SubItems(2) is the unit, SubItems(3).Text is the price, and
    ''' SubItems(3).Tag carries the service-charge flag. Unlike LerProduto, it does not change
    ''' mdtProduto or the code box.
    ''' </summary>
    Public Sub LerProdutoListView(CodigoProduto As String)

        'REMOVE OS EVENTOS DO CONTROLE
        Call RemoveEvento(True)

        Dim iIndex As Int32 = BuscaIndexItem(Produtos_ListView, CodigoProduto)

        If iIndex > -1 Then
            With Produtos_ListView
                PesquisaProduto_TextBox.Text = .Items(iIndex).Text
                Label_Unidade.Text = .Items(iIndex).SubItems(2).Text

                ConfiguraSobreProduto(.Items(iIndex).SubItems(3).Text, .Items(iIndex).SubItems(3).Tag)
                mbProdutoExiste = True
            End With
        Else
            PesquisaProduto_TextBox.Text = My.Resources.F20_MSG_PRODUTO_NAO_EXISTE
            ' On a miss, the price is cleared here, unlike in LerProduto.
            Preco_TextBox.Text = String.Empty
            mbProdutoExiste = False
        End If

        'REINSERE EVENTOS
        Call RemoveEvento(False)
    End Sub

#End Region

#Region "COMANDA"

    ''' <summary>
    ''' 20/04/2010
    ''' Lê as comanda: produtos nela inserida
    ''' </summary>
    Private Sub LerComanda(Optional bRegExcluido As Boolean = False)

        Dim bFechaConexao As Boolean = False

        If m_Cn.State <> ConnectionState.Open Then
            m_Cn.Open()
            bFechaConexao = True
        End If
        ' Fills mDtComanda and Comanda_ListView for this account.
        LerDadosComanda(m_Cn, mDtComanda, Comanda_ListView, mi_IdConta, 0)

        If bFechaConexao Then
            m_Cn.Close()
        End If

        ' Totals come from mDtComanda, including mdTaxaEntrega, and are written into the labels.
        Call CalculaTotaisConta(mDtComanda, SomaConta_Label, TotalServico_Label, TotalConta_Label, mdTaxaEntrega)

        ' The send button is enabled only if some row has PedidoPendente set; TemPedidosEnviar
        ' also stops Timer2 when none is pending.
        EnviaPedidos_ToolStripButton.Enabled = TemPedidosEnviar()


        'SE EXISTIR ITENS, SE VAI AO ÚLTIMO
        If Comanda_ListView.Items.Count > 0 Then
            Comanda_ListView.EnsureVisible(Comanda_ListView.Items.Count - 1)
        ElseIf bRegExcluido Then
            Call TransfRegCmdExcluidos(m_Cn, 1)
        End If

        ' Must run after CalculaTotaisConta, because it reads the total back from
        ' TotalConta_Label's text.
        AlertaAdiantamento()
    End Sub

    Private Function TemPedidosEnviar() As Boolean
        Dim bResult As Boolean = False

        For Each drRow As DataRow In mDtComanda.Rows
            ' Stops at the first pending row; the answer depends only on whether any row is
            ' pending.
            If drRow.Field(Of Boolean)("PedidoPendente") Then
                bResult = True
                Exit For
            End If
        Next

        If Not bResult Then DesativaTimer2()

        Return bResult
    End Function


    Private Sub AlertaAdiantamento()
        If mdAdiantamento > 0 Then
            ' Example: total 100.00 and advance 30.00 give 70.00 to receive; advance 120.00 gives
            ' -20.00, shown as change of 20.00 through Math.Abs; an equal advance shows the
            ' account as paid.
            Dim dTotal As Decimal = CToDec(TotalConta_Label.Text) - mdAdiantamento
            Dim sMsg As String = My.Resources.F20_MSG_ADIANTAMENTO & Space(2) & FormatoMonetario(mdAdiantamento, 2)

            'COLOCAR O VALOR LÍQUIDO A RECEBER - OU TROCO OU DEVE O CLIENTE SABER
            If dTotal > 0 Then
                sMsg &= Space(1) & My.Resources.F20_MSG_LIQUIDO_RECEBER & Space(2)
            ElseIf dTotal < 0 Then
                sMsg &= Space(1) & My.Resources.F20_MSG_TROCO_RECEBER & Space(2)
            ElseIf dTotal = 0 Then
                sMsg &= Space(1) & My.Resources.F20_MSG_CONTA_PAGA & Space(2)
            End If

            sMsg &= FormatoMonetario(Math.Abs(dTotal), 2) & " *"

            ToolTip1.SetToolTip(TotalConta_Label, sMsg)
            TotalConta_Label.BackColor = Color.FromArgb(255, 192, 255)
        Else
            ToolTip1.SetToolTip(TotalConta_Label, My.Resources.F20_TOOLTIP_TOTAL_CONTA)
            TotalConta_Label.BackColor = Color.White
        End If
    End Sub

    Private Sub Incluir_Button_Click(sender As Object, e As EventArgs) Handles Incluir_Button.Click
        'REINICIA O TIMER PARA REVERIFICAR A COMANDA
        Call ZeraTimer()
        'O FOCO SAI DO CAMPO COMO NO CLIQUE (F2): LÊ O PRODUTO E FORMATA O PREÇO ANTES DE CONFERIR
        Incluir_Button.Focus()
        If DadosOK() Then
            m_Cn.Open()
            ' ExisteEstoque is checked only when mbImpedirLancSemEstoque is set and the product
            ' has ControlarEstoque; otherwise the short-circuit skips the stock check.
            If Not (mbImpedirLancSemEstoque AndAlso CBool(mdtProduto.Rows(0)("ControlarEstoque"))) OrElse ExisteEstoque() Then
                'Marca o inicio de um movimento:
                If mDtComanda.Rows.Count = 0 Then AnotaHoraInicioMovimento()
                ' The values are passed as typed text; the send-order flag comes from the product
                ' row that LerProduto loaded.
                If IncluiProdutoConta(m_Cn, mi_IdConta, CodigoProduto_TextBox.Text, Quantidade_TextBox.Text, Preco_TextBox.Text, _
                                      TaxaServico_TextBox.Text, CBool(mdtProduto.Rows(0)("EnviarPedido")), String.Empty, _
                                      mi_IdGarcom, m_Inicial.gidUsuario) Then
                    ' Reloads items and totals only when the insert reports success.
                    LerComanda(False)
                    ObservPedidoEnviar(mDtComanda)
                End If
            End If
            m_Cn.Close()
            ' Runs after every validated attempt, whether or not the item was added.
            ValoresIniciais()
        End If
    End Sub

    ''' <summary>
    ''' Verifica se o produto existe
    ''' </summary>
    Private Function DadosOK() As Boolean
        Dim bRetorno As Boolean = False

        '1) CÓDIGO DO PRODUTO
        If Not mbProdutoExiste OrElse Converte.CToInt(CodigoProduto_TextBox.Text, 0) = 0 Then
            MessageBox.Show(My.Resources.F20_MSG_COD_PROD_NAO_EXISTE, _
                My.Resources.F20_TIT_COD_PROD_NAO_EXISTE, MessageBoxButtons.OK, _
                MessageBoxIcon.Warning)
            CodigoProduto_TextBox.Focus()
        ElseIf Quantidade_TextBox.Text.Trim.Length.Equals(0) OrElse CDbl(Quantidade_TextBox.Text).Equals(0.0) Then
            MessageBox.Show(My.Resources.F20_MSG_QUANT_PROD_NULO, My.Resources.F20_TIT_QUANT_PROD_NULO, _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Quantidade_TextBox.Focus()
        ElseIf Preco_TextBox.Text.Trim.Length.Equals(0) OrElse CDec(Preco_TextBox.Text).Equals(0D) Then
            MessageBox.Show(My.Resources.F20_MSG_PRECO_PROD_NULO, My.Resources.F20_TIT_PRECO_PROD_NULO, _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Preco_TextBox.Focus()
        Else
            bRetorno = True
        End If

        Return bRetorno
    End Function


    Private Sub AnotaHoraInicioMovimento(Optional incluir_nulo As Boolean = False)
        'Anota o tempo de início da conta
        On Error Resume Next

        Dim cmd As New OleDbCommand
        cmd.Connection = m_Cn
        cmd.Parameters.AddWithValue("@Id_Conta", mi_IdConta)

        Dim sSql As String = "UPDATE Contas SET DataIniMov = {0} WHERE Id_Conta = @Id_Conta"
        Dim dData As String = "Null"
        ' With incluir_nulo the column is set to Null; otherwise Now is formatted by DataSql with
        ' "#" delimiters and placed in the SQL text, while Id_Conta stays a parameter.
        If Not incluir_nulo Then dData = DataSql(Now, True, "#")
        sSql = String.Format(sSql, dData)

        Call ExecutaSQL(cmd, sSql, False)

        If cmd IsNot Nothing Then cmd.Dispose()
    End Sub

#End Region


End Class
