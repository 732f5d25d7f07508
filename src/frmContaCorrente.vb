''' <summary>
''' Maintains the ledger of one client's current account: the list of its entries with a running
''' balance, plus a small editor to add, change or delete an entry. A client code, typed or picked
''' in the search dialog, is confirmed on leaving the code box. Confirming it fills the list.
''' Clicking a list row loads that entry into the shared DataTable m_DataTable and switches the
''' buttons to edit mode. Every save goes through SalvaDataTable, which writes the table, passes the
''' affected clients to Oper_Registros.AtualizaSaldoCC, reloads the list and clears the editor. An
''' entry is stored positive when the checkbox is unchecked and negative when it is checked, and is
''' listed the same way.
''' </summary>
Friend Class frmContaCorrente

    ''' <summary>
    ''' Id of the confirmed client, or -1 when none; the label shortcuts and TransfereRow rely on
    ''' it.
    ''' </summary>
    Private mIdCliente As Integer = -1
    ''' <summary>
    ''' Row index in m_DataTable of the entry being edited, or -1 when no entry is open, which is
    ''' also the state in which Incluir_Button is the visible action.
    ''' </summary>
    Private mIndex As Integer = -1
    ''' <summary>
    ''' Holds only the entries opened for editing since the last LimpaCampos, which clears it; the
    ''' list is filled from a separate table.
    ''' </summary>
    Private m_DataTable As DataTable = New DataTable
    Private oPrimaryKey() As Object = {"Id"}
    Private m_cn As OleDb.OleDbConnection = Nothing

    Private mbRecCredCcEmCaixa As Boolean = True
    Private msSimboloMoeda As String = "R$"

    ''' <summary>
    ''' Default geometry handed to ConfigForm when no saved layout applies; the minimums in
    ''' Formulario_Resize match its height and width.
    ''' </summary>
    Private maDimensaoForm() As Integer = {50, 50, 480, 992}   ' {Left, Top, Height, Width}
    Dim m_SortingColumn As ColumnHeader = Nothing

    WriteOnly Property PosicionarCliente() As String
        Set(ByVal value As String)
            Me.Codigo_TextBox.Text = value
        End Set
    End Property

    Private Sub frmContaCorrente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.ContasCorrente_ico

        'Le Configuracao do Formulario (tamanho e posição)
        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)
        'Parametros para nao ficar maximizado
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        If Conexao.AbreConexaoBancoDados(m_cn, True, Nothing) Then

            Dim sSql As String = "SELECT RecCredCcEmCaixa, SimboloMonetario FROM Parametros WHERE Id = 1"
            Dim dr As OleDb.OleDbDataReader = Oper_Dados.GetDataReader(m_cn, sSql)
            ' With no Parametros row the defaults above stay: receiving through the cash dialog
            ' on, symbol "R$".
            If dr.Read() Then
                mbRecCredCcEmCaixa = CBool(dr.Item("RecCredCcEmCaixa"))
                msSimboloMoeda = dr.Item("SimboloMonetario").ToString()
            End If
            dr.Close()
            m_cn.Close()

            ' Run with -1 to load the ContaCorrente columns and set the key and column rules on
            ' m_DataTable before any entry is opened.
            LerRegistro(-1)

        End If

    End Sub

    Private Sub frmContaCorrente_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Setting the picker raises its ValueChanged, which writes the date into the masked box,
        ' so the box is cleared afterwards.
        Me.AtribuirDataTimePicker(Now)
        Me.Data_MaskedTextBox.Text = String.Empty

        Me.Codigo_TextBox.MaxLength = 13
        Me.Codigo_TextBox.Focus()

        'Codigo passado por outro form
        If Me.Codigo_TextBox.Text.Trim.Length > 0 Then
            ' A code set through PosicionarCliente is confirmed as if typed: Enter goes through
            ' Codigo_TextBox_KeyDown, which tabs away and fires the LostFocus lookup.
            SendKeys.Send("{ENTER}")
        End If

    End Sub

    Private Sub Formulario_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' F10 cancels while an entry is being edited, since Salvar_Button is shown only then, and
        ' closes the form otherwise.
        If e.KeyCode.Equals(Keys.F10) Then
            If Not Me.Salvar_Button.Visible Then
                Me.Fechar_Button.PerformClick()
            Else
                Me.Cancelar_Button.PerformClick()
            End If
        End If
    End Sub

    Private Sub Formulario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim iDiferencaListView As Integer = 212

        ' The width stays at 992 unless gbLiberarWidthForm lets it grow. The list keeps a fixed
        ' 212 pixels below it, so a 600-high form gives a 388-high list.
        If Me.WindowState <> FormWindowState.Minimized Then
            If m_Inicial.gbLiberarWidthForm Then
                If Me.Width < 992 Then Me.Width = 992
            Else
                Me.Width = 992
            End If
            If Me.Height < 480 Then
                Me.Height = 480
            End If
            Me.ListView1.Height = Me.Height - iDiferencaListView
        End If
    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Salva Configuracao do Formulario
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)
        m_cn.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles MyBase.HelpRequested
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Conta_Corrente)
    End Sub

    Private Sub Fechar_Button_Click(sender As System.Object, e As System.EventArgs) Handles Fechar_Button.Click
        Me.Close()
    End Sub

    Private Sub Pesquisa_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pesquisa_Button.Click

        Dim oPesquisa As New PesquisaCliente
        If oPesquisa.AbrePesquisa Then
            Me.Codigo_TextBox.Text = oPesquisa.CodigoCliente
            Me.Nome_label.Text = oPesquisa.NomeCliente
            mIdCliente = oPesquisa.Id_Cliente
            Me.Codigo_TextBox.Focus()
            SendKeys.Send("{ENTER}")
        End If
        oPesquisa = Nothing

    End Sub

    ''' <summary>
    ''' Both this handler and the Click handler below call InverteCheckBox. It sets colours and text
    ''' from the current Checked state, so running it twice gives the same result.
    ''' </summary>
    Private Sub DebitoCredito_CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            DebitoCredito_CheckBox.CheckedChanged
        InverteCheckBox()
    End Sub

    Private Sub DebitoCredito_CheckBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            DebitoCredito_CheckBox.Click
        InverteCheckBox()
    End Sub

    Private Sub InverteCheckBox()
        Dim cor As Color
        If Me.DebitoCredito_CheckBox.Checked Then
            Me.DebitoCredito_CheckBox.ForeColor = Color.Blue
            Me.DebitoCredito_CheckBox.Text = My.Resources.F22_TIT_CREDITO
            cor = Color.Navy
        Else
            Me.DebitoCredito_CheckBox.ForeColor = Color.Red
            Me.DebitoCredito_CheckBox.Text = My.Resources.F22_TIT_DEBITO
            cor = Color.Maroon
        End If
        Me.Data_MaskedTextBox.ForeColor = cor
        Me.Historico_TextBox.ForeColor = cor
        Me.Valor_TextBox.ForeColor = cor
    End Sub

    Private Sub Codigo_TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
            Codigo_TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' An empty code opens the client search; any other code is confirmed by moving focus,
            ' which fires Codigo_TextBox_LostFocus.
            If Me.Codigo_TextBox.Text.Trim.Length = 0 Then
                Me.Pesquisa_Button.PerformClick()
            Else             'TAB para Tab_stop (foco) do objeto LostFocus
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    Private Sub Codigo_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codigo_TextBox.KeyPress
        Oper_Diversas.SoNumero(e.KeyChar, 0, "")
        Oper_Diversas.TiraBeep(e)
    End Sub

    Private Sub Codigo_TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Codigo_TextBox.LostFocus
        ' An unknown or empty code sends focus back to the code box, so the user cannot move on to
        ' the entry fields without a valid client.
        If Me.ClienteExiste(Codigo_TextBox.Text) Then
            LerDadosCC()
            Data_MaskedTextBox.Focus()
        Else
            Me.Codigo_TextBox.Focus()
        End If
    End Sub

    Private Sub Data_MaskedTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data_MaskedTextBox.Leave
        ' A date typed without a time gets midnight. A box with the date part still blank is left
        ' as is, so DadosOk rejects it.
        If Me.Data_MaskedTextBox.Text.Contains("  :  :") AndAlso _
        Not Me.Data_MaskedTextBox.Text.Contains("  /  /  ") Then
            Me.Data_MaskedTextBox.Text = Me.Data_MaskedTextBox.Text.Replace("  :  :", "00:00:00")
        End If
    End Sub

    Private Sub AvancaCampo_KeyDown(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.KeyEventArgs) Handles Data_MaskedTextBox.KeyDown, _
        Historico_TextBox.KeyDown, Data_DateTimePicker.KeyDown, Valor_TextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
            If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub Valor_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Valor_TextBox.KeyPress
        Oper_Diversas.SoNumero(e.KeyChar, 1, "")
    End Sub

    Private Sub Valor_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Valor_TextBox.Leave
        ' Reformats the typed amount on leaving; the sign still comes from the checkbox, not from
        ' the text.
        Me.Valor_TextBox.Text = Converte.Mascara(Valor_TextBox.Text, 0, True, 0)
    End Sub

    Private Function ClienteExiste(ByVal Codigo As String) As Boolean
        Dim bExiste As Boolean = False
        If Codigo.Trim.Length = 0 Then
            Return bExiste
        End If
        Dim oCliente As New LerCliente
        If oCliente.ClienteExiste(Codigo) Then
            Me.Nome_label.Text = oCliente.NomeCliente
            mIdCliente = oCliente.Id_Cliente
            ' The confirmed code is kept in Tag; ClienteExiste also sets or resets mIdCliente,
            ' which every later save uses.
            Me.Codigo_TextBox.Tag = Codigo
            bExiste = True
        Else
            Me.Nome_label.Text = My.Resources.F22_MSG_CLIENTE_NAO_CADASTRADO
            mIdCliente = -1
        End If
        oCliente = Nothing
        Return bExiste
    End Function

    Private Sub LerDadosCC()

        Try
            m_cn.Open()
            ' Ordering by Data and then Id makes the last list row the latest balance, which
            ' SaldoCliente reads.
            Dim sSql As String = "SELECT * FROM ContaCorrente WHERE Id_Cliente = @Id_Cliente ORDER BY Data, Id"
            ' This local table shadows the field, so loading the list leaves the entry being
            ' edited untouched.
            Dim m_DataTable As DataTable = Oper_Dados.GetDataTable(m_cn, sSql, "@Id_Cliente", mIdCliente)

            Me.ListView1.Items.Clear()

            For Each row As DataRow In m_DataTable.Rows

                Dim item As New ListViewItem(row.Item("Data").ToString, 0)

                item.SubItems.Add(row.Item("Historico").ToString)
                Dim valor As Decimal = Converte.CToDec(row.Item("Valor"))
                ' Values of zero or more go to the third column, negatives by absolute value to
                ' the fourth. For example, -40 shows an empty third column and 40 in the fourth.
                If valor >= 0 Then
                    item.SubItems.Add(Converte.Mascara(valor, 0, True, 0))
                    item.SubItems.Add(String.Empty)
                Else
                    item.SubItems.Add(String.Empty)
                    item.SubItems.Add(Converte.Mascara(Math.Abs(valor), 0, True, 0))
                End If
                valor = Converte.CToDec(row.Item("Saldo"))
                item.SubItems.Add(Converte.Mascara(valor, 0, False, 1))
                ' The row Id in Tag is what ListView1_Click passes to LerRegistro.
                item.Tag = row("Id")
                Me.ListView1.Items.Add(item)
            Next

            m_DataTable.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "LerDadosCC")
        Finally
            m_cn.Close()
            ' Whether the load worked or not, the editor is reset to new-entry mode and the list
            ' scrolls to its newest entry.
            LimpaCampos()
            Dim iLastItem As Integer = Me.ListView1.Items.Count - 1
            If iLastItem > -1 Then
                Me.ListView1.Items(iLastItem).EnsureVisible()
            End If
        End Try

    End Sub

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        If Me.ListView1.SelectedItems.Count = 0 Then Return
        LerRegistro(CInt(Me.ListView1.SelectedItems(0).Tag))
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ListView1_Click(Me.ListView1, New System.EventArgs)
        End If
    End Sub

    Private Sub ListView1_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        If (e.ColumnIndex = 0 AndAlso Me.ListView1.Columns.Item(0).Width > 155) Then
            ' Widening the date column shrinks the next one by the same amount, keeping their sum
            ' at 545. For example, a date column of 175 leaves 390 - 20 = 370.
            Me.ListView1.Columns(1).Width = 390 - (Me.ListView1.Columns(0).Width - 155)
        End If
    End Sub

    Private Sub LerRegistro(ByVal Id As Integer)
        If m_DataTable.Rows.Count > 0 Then
            ' Before switching entries, the fields on screen are written into the row currently at
            ' mIndex; the lookup then looks for the new Id among rows already loaded.
            Me.TransfereDados(mIndex)
            mIndex = Oper_Dados.FindInPrimaryKeyColumn(m_DataTable, Id)
        End If

        If mIndex = -1 Then
            Try
                m_cn.Open()
                Dim sSql As String = "SELECT * FROM ContaCorrente WHERE Id = @Id"
                ' Only when the Id is not already in m_DataTable is it fetched and added there.
                ' Autoincrement, non-null and key rules are set again after each fetch.
                Oper_Dados.GetDataTable(m_DataTable, m_cn, sSql, "@Id", Id)
                m_DataTable.Columns("Id").AutoIncrement = True
                m_DataTable.Columns("Id").AutoIncrementSeed = 1
                m_DataTable.Columns("Id").AutoIncrementStep = 1
                m_DataTable.Columns("Data").AllowDBNull = False
                m_DataTable.Columns("Valor").AllowDBNull = False

                'Define primary key
                Oper_Dados.DefinePrimaryKey(m_DataTable, oPrimaryKey)
                mIndex = Oper_Dados.FindInPrimaryKeyColumn(m_DataTable, Id)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmContaCorrente.LerRegistro 1")
            Finally
                m_cn.Close()
            End Try
        End If

        If mIndex > -1 Then
            Try
                Dim row As DataRow = m_DataTable.Rows.Item(mIndex)
                Me.Data_MaskedTextBox.Text = row.Item("Data").ToString
                Me.Historico_TextBox.Text = row.Field(Of String)("Historico")
                Dim valor As Decimal = Converte.CToDec(row.Item("Valor"))
                ' The box shows the absolute value; the sign is carried by the checkbox, checked
                ' for a negative stored value.
                Me.Valor_TextBox.Text = Converte.Mascara(Math.Abs(valor), 0, True, 0)
                If valor >= 0 Then
                    Me.DebitoCredito_CheckBox.Checked = False
                Else
                    Me.DebitoCredito_CheckBox.Checked = True
                End If
                Me.AtribuirDataTimePicker(row.Field(Of DateTime)("Data"))
                row = Nothing
                ' Edit mode: Salvar, Excluir and Cancelar shown, Incluir and Fechar hidden.
                Me.AtivaBotoes(True)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmContaCorrente.LerRegistro 2")
            End Try
        End If

    End Sub

    Private Sub Cancelar_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancelar_Button.Click
        LimpaCampos()
    End Sub

    Private Sub Salvar_Button_Click(sender As System.Object, e As System.EventArgs) Handles Salvar_Button.Click
        ' The edited entry is checked as a new one is in Incluir_Button_Click.
        If Not DadosOk() Then Return

        'Receber o Valor no Caixa (somente Débito) ??
        If mbRecCredCcEmCaixa AndAlso Me.DebitoCredito_CheckBox.Checked Then
            ' Only the difference from the stored value goes to the cash dialog. An entry stored
            ' as -100 and re-entered as 150 with the box checked asks for 150 + (-100) = 50. A
            ' total of zero or less skips the dialog.
            Dim dValorLido = Math.Abs(Converte.CToDec(Me.Valor_TextBox.Text))
            Dim dValorGuardado = Converte.CToDec(m_DataTable.Rows(mIndex).Item("Valor"))
            Dim dTotalReceber = dValorLido + dValorGuardado
            If dTotalReceber > 0 Then
                If Not ReceberValorNoCaixa(dTotalReceber) Then
                    MessageBox.Show( _
                    My.Resources.F22_MSG_RECEBER_NO_CAIXA, _
                    My.Resources.F22_TIT_RECEBER_NO_CAIXA, _
                     MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Leaving without a save keeps the entry on screen in edit mode.
                    Return
                End If
            End If
        End If

        'Se deu certo, atualizar o DataTable
        Me.TransfereDados(mIndex)

        'Salva DataTabe em ContaCorrente
        Me.SalvaDataTable()

        'põe cursor em Codigo_TextBox
        Me.Codigo_TextBox.Focus()
    End Sub

    Private Sub TransfereDados(ByVal idx As Integer)
        If idx > -1 Then
            ' Uses mIndex whatever idx holds; every caller passes mIndex, so the guard and the row
            ' written agree.
            Me.TransfereRow(m_DataTable.Rows.Item(mIndex))
        End If
    End Sub

    Private Sub LimpaCampos()
        Try
            ' Errors from clearing are ignored so the fields and buttons are still reset.
            m_DataTable.Clear()
        Catch ex As Exception
        End Try

        mIndex = -1

        Data_MaskedTextBox.Text = String.Empty
        Historico_TextBox.Text = String.Empty
        Valor_TextBox.Text = String.Empty
        DebitoCredito_CheckBox.Checked = True

        AtivaBotoes(False)

    End Sub

    Private Sub AtivaBotoes(ByVal bVal As Boolean)

        If bVal Then
            Nome_label.Width = 373
        Else
            Nome_label.Width = 432
        End If
        Salvar_Button.Visible = bVal
        Excluir_Button.Visible = bVal
        Cancelar_Button.Visible = bVal
        ModoAlteracao_Label.Visible = bVal
        Incluir_Button.Visible = Not bVal
        Fechar_Button.Visible = Not bVal

    End Sub

    Private Sub Excluir_Button_Click(sender As System.Object, e As System.EventArgs) Handles Excluir_Button.Click

        If MessageBox.Show( _
            My.Resources.ALL_MSG_DESEJA_EXCLUIR & vbCrLf & Me.Valor_TextBox.Text, _
            My.Resources.ALL_TIT_EXCLUSAO, _
             MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            ' Marks the row as deleted; SalvaDataTable still sees it when collecting clients and
            ' when writing the table.
            m_DataTable.Rows(mIndex).Delete()

            SalvaDataTable()
        End If

    End Sub

    Private Sub Incluir_Button_Click(sender As System.Object, e As System.EventArgs) Handles Incluir_Button.Click
        If DadosOk() Then
            Try

                'Receber o Valor no Caixa (somente Débito) ??
                If mbRecCredCcEmCaixa AndAlso Me.DebitoCredito_CheckBox.Checked AndAlso _
                Not ReceberValorNoCaixa(Math.Abs(Converte.CToDec(Me.Valor_TextBox.Text))) Then
                    MessageBox.Show( _
                    My.Resources.F22_MSG_RECEBER_NO_CAIXA, _
                    My.Resources.F22_TIT_RECEBER_NO_CAIXA, _
                     MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If

                ' The Id comes from the table's autoincrement set in LerRegistro.
                Dim row As DataRow = m_DataTable.NewRow
                TransfereRow(row)
                m_DataTable.Rows.Add(row)
                SalvaDataTable()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Incluir")
            Finally

            End Try
        End If

    End Sub

    Private Sub SalvaDataTable()

        m_cn.Open()
        Try
            ' The client is taken before saving: the save accepts the changes and so drops a deleted row.
            Dim dtCliente As DataTable = New DataView(m_DataTable, "", "", DataViewRowState.CurrentRows Or DataViewRowState.Deleted).ToTable(True, "Id_Cliente")
            SalvaDados.SalvaDataTable(m_cn, m_DataTable, "ContaCorrente", Nothing, oPrimaryKey, oPrimaryKey)
            Oper_Registros.AtualizaSaldoCC(m_cn, dtCliente)
        Catch ex As Exception
            ' SalvaDados has shown the error; the entry stays on screen, unsaved.
            Return
        Finally
            m_cn.Close()
        End Try

        'atualiza ListView1
        LerDadosCC()
        LimpaCampos()

    End Sub

    Private Function DadosOk() As Boolean
        Dim bOk As Boolean = False

        Try
            ' The text is converted to Date only as a check; a text that does not convert throws
            ' and is reported as an invalid date.
            Dim DataDefault As Date = Data_MaskedTextBox.Text
        Catch ex As Exception
            MessageBox.Show( _
                My.Resources.ALL_MSG_DATA_INVALIDA, _
                My.Resources.ALL_TIT_DATA)
            Data_MaskedTextBox.Focus()
            Return bOk
        End Try

        ' Checks run in order and stop at the first failure, focusing the field at fault.
        If Me.Historico_TextBox.Text.Trim.Length = 0 Then
            MessageBox.Show(My.Resources.F22_MSG_HISTOR_BRANCO, My.Resources.F22_TIT_HISTOR_BRANCO)
            Me.Historico_TextBox.Focus()
        ElseIf Not IsNumeric(Me.Valor_TextBox.Text) Then
            MessageBox.Show(My.Resources.F22_MSG_VALOR_INVALIDO, My.Resources.ALL_TIT_VALOR)
            Me.Valor_TextBox.Focus()
        Else
            bOk = True
        End If
        Return bOk
    End Function

    Private Sub TransfereRow(ByRef row As DataRow)

        row("Id_Cliente") = mIdCliente
        row("Data") = Me.Data_MaskedTextBox.Text
        row("Historico") = Me.Historico_TextBox.Text
        Dim dValor As Decimal = Math.Abs(Converte.CToDec(Me.Valor_TextBox.Text))
        If Me.DebitoCredito_CheckBox.Checked Then
            ' A checked box stores the amount as negative; for example, 50 typed with the box
            ' checked becomes -50.
            dValor = -dValor
        End If
        row("Valor") = dValor
        ' Balance is written as 0 on every write; SalvaDataTable passes the affected clients to
        ' AtualizaSaldoCC after saving.
        row("Saldo") = 0

    End Sub

    Private Sub Label_Data_Click(sender As System.Object, e As System.EventArgs) Handles Label_Data.Click
        If Not Me.mIdCliente.Equals(-1) Then
            ' Clicking the label fills the current date and time once a client is confirmed.
            Me.Data_MaskedTextBox.Text = Now.ToString
            Me.Historico_TextBox.Focus()
        End If
    End Sub

    Private Sub Label_Historico_Click(sender As System.Object, e As System.EventArgs) Handles Label_Historico.Click
        If Not Me.mIdCliente.Equals(-1) Then
            If Me.DebitoCredito_CheckBox.Checked Then
                ' Fills a stock description matching the checkbox state.
                Me.Historico_TextBox.Text = My.Resources.F22_MSG_CREDITO_CC
            Else
                Me.Historico_TextBox.Text = My.Resources.F22_MSG_DEBITO_CC
            End If
            Me.Valor_TextBox.Focus()
        End If
    End Sub

    Private Sub Label_Valor_Click(sender As System.Object, e As System.EventArgs) Handles Label_Valor.Click
        If Not mIdCliente.Equals(-1) Then

            'Valor Guardado da Conta corrente
            Dim ValorCC = SaldoCliente()
            ' Offers the balance as the amount only when the entry would move it towards zero. A
            ' balance of 250 owed with the box checked fills 250, saved as -250. A credit balance
            ' fills only with the box unchecked, and TransfereRow drops its sign.
            If Me.DebitoCredito_CheckBox.Checked Then
                If ValorCC > 0 Then
                    Me.Valor_TextBox.Text = Converte.Mascara(ValorCC, 0, True, 0)
                End If
            Else
                If ValorCC < 0 Then
                    Me.Valor_TextBox.Text = Converte.Mascara(ValorCC, 0, True, 0)
                End If
            End If
        End If
    End Sub

    Private Function SaldoCliente() As Decimal
        If Me.ListView1.Items.Count = 0 Then Return 0
        ' The balance column shows the amount without sign, marked D (owed) or C (credit); C is
        ' read back as negative, as the balance is stored. With no entries the balance is 0.
        Dim sTextoSaldo = Me.ListView1.Items.Item(Me.ListView1.Items.Count - 1).SubItems(4).Text
        ' A balance text containing "C" gives -1, so a credit shown as 120 C returns -120.
        Dim iSinal As Integer = If(sTextoSaldo.Contains("C"), -1, 1)
        sTextoSaldo = sTextoSaldo.Replace("D", String.Empty).Replace("C", String.Empty).Trim()
        Return iSinal * Converte.CToDec(sTextoSaldo)
    End Function

    Private Function ReceberValorNoCaixa(ByVal TotalReceber As Decimal) As Boolean

        'Receber
        Dim FormEnc As New frmEncerramentoConta

        'Origem da chamada ao formEncerramentoConta
        FormEnc.Origem = OrigemFechamentoConta.ContaCorrente

        FormEnc.NomeConta = Nome_label.Text
        FormEnc.TotalReceber = TotalReceber
        FormEnc.SimboloMoeda = msSimboloMoeda
        FormEnc.TopMost = True
        ' On OK the dialog's remaining total replaces the one passed in; on any other result the
        ' original total stays.
        If FormEnc.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            TotalReceber = FormEnc.TotalReceber
        End If
        FormEnc.Dispose()
        ' True only when nothing remains to receive, so a cancelled dialog blocks the save unless
        ' the total passed in was already zero.
        Return (TotalReceber = 0)

    End Function

    Private Sub AtribuirDataTimePicker(ByVal Data As DateTime)
        Me.Data_DateTimePicker.Value = Data
    End Sub

    Private Sub Data_DateTimePicker_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data_DateTimePicker.ValueChanged
        ' Picker changes overwrite the masked box using the default DateTime text format.
        Me.Data_MaskedTextBox.Text = Me.Data_DateTimePicker.Value.ToString
    End Sub

    Private Sub Data_DateTimePicker_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data_DateTimePicker.CloseUp
        Me.Data_MaskedTextBox.Text = Me.Data_DateTimePicker.Value.ToString
    End Sub

    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' m_SortingColumn is passed on each column click and keeps the sort column between clicks.
        SortListView.Sort(Me.ListView1, m_SortingColumn, e.Column)
    End Sub


End Class
