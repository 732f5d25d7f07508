''' <summary>
''' Collects a customer and a date range for an account statement, and returns them through its
''' properties once it closes with OK. The customer is chosen either by typing a numeric code, which
''' is looked up in the database when the code box loses focus, or through the search dialog. Both
''' paths set _id_cliente, _codigo and the name label together. _id_cliente stays -1 until a lookup
''' succeeds and goes back to -1 on an empty or unknown code. Accept returns OK only when a customer
''' is set and the start date is strictly before the end date. The pickers get their custom display
''' format only when Data_Inicial or Data_Final is assigned.
''' </summary>
Public Class frmSelecExtrato

    ''' <summary>
    ''' Opened on Load only to be closed again, and disposed in FormClosed; no other member of this
    ''' class uses it.
    ''' </summary>
    Private m_cn As OleDb.OleDbConnection = Nothing

    ''' <summary>
    ''' -1 means no customer is confirmed; DadosOk checks for this value to refuse Accept.
    ''' </summary>
    Private _id_cliente As Integer = -1
    ''' <summary>
    ''' Holds the code from the last successful lookup or search, which is written back into
    ''' Codigo_TextBox and replaces the typed text.
    ''' </summary>
    Private _codigo As String = String.Empty

    ReadOnly Property Id_Cliente() As Integer
        Get

            Return _id_cliente

        End Get
    End Property

    ReadOnly Property CodigoCliente() As String
        Get

            Return _codigo

        End Get
    End Property

    ReadOnly Property NomeCliente() As String
        Get

            ' Read from the label, so after a failed lookup this returns the not-found message or
            ' the prompt text instead of a name.
            Return Nome_label.Text

        End Get
    End Property

    Property Data_Inicial() As Date
        Get

            Return DataInicial_DateTimePicker.Value

        End Get
        Set(ByVal value As Date)

            DataInicial_DateTimePicker.Format = DateTimePickerFormat.Custom
            ' The format is applied here rather than on Load, so a picker that is never assigned
            ' through this property keeps its designer format.
            DataInicial_DateTimePicker.CustomFormat = FormatoDataStr(False, True, True, False)

            DataInicial_DateTimePicker.Value = value

        End Set
    End Property

    Property Data_Final() As Date
        Get

            Return DataFinal_DateTimePicker.Value

        End Get
        Set(ByVal value As Date)

            DataFinal_DateTimePicker.Format = DateTimePickerFormat.Custom
            DataFinal_DateTimePicker.CustomFormat = FormatoDataStr(False, True, True, False)

            DataFinal_DateTimePicker.Value = value

        End Set
    End Property

    Private Sub frmSelExtrato_Load(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles MyBase.Load

        'seta icone
        Icon = My.Resources.Calendario_ico

        ' The connection is closed right after a successful open, so this only tests that the
        ' database can be reached.
        If Conexao.AbreConexaoBancoDados(m_cn, True, Nothing) Then m_cn.Close()

    End Sub

    Private Sub frmSelExtrato_Shown(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles Me.Shown

        ' Limits the code to 13 characters; KeyPress further filters which characters are
        ' accepted.
        Me.Codigo_TextBox.MaxLength = 13
        Me.Codigo_TextBox.Focus()

    End Sub

    Private Sub frmSelExtrato_FormClosed(ByVal sender As Object, _
                                         ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                         Handles Me.FormClosed

        Me.m_cn.Dispose()

    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, _
                                         ByVal hlpevent As System.Windows.Forms.HelpEventArgs) _
                                         Handles MyBase.HelpRequested

        Call Help.ShowHelp(Me, gsHelpFile, _
                      HelpNavigator.KeywordIndex, My.Resources.HLP_Extrato_Conta_Corrente)

    End Sub

    Private Sub Codigo_TextBox_KeyDown(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.KeyEventArgs) _
                                       Handles Codigo_TextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' Turning Enter into Tab moves focus out of the box, which triggers the LostFocus
            ' lookup.
            SendKeys.Send("{TAB}")

        End If

    End Sub

    Private Sub Codigo_TextBox_KeyPress(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                        Handles Codigo_TextBox.KeyPress

        SoNumero(e.KeyChar, 0, "")

        TiraBeep(e)

    End Sub

    Private Sub Codigo_TextBox_LostFocus(ByVal sender As Object, _
                                         ByVal e As System.EventArgs) _
                                         Handles Codigo_TextBox.LostFocus

        'verificar se o código digitado existe realmente no BD
        If ClienteExiste(Codigo_TextBox.Text) = False Then

            ' Focus returns to the box for any code that is not found, including an empty one, so
            ' the user cannot leave until a valid code is entered.
            Codigo_TextBox.Focus()

        End If

    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
                                      Handles Cancelar_Button.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub Aceitar_Button_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) _
                                     Handles Aceitar_Button.Click

        'Validar dados digitados
        If DadosOk() Then

            'Inibir aceitar
            Me.Aceitar_Button.Enabled = False

            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()

        End If

    End Sub

    Private Sub Data_KeyDown(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.KeyEventArgs) _
                             Handles DataInicial_DateTimePicker.KeyDown, DataFinal_DateTimePicker.KeyDown

        ' Both Enter and the Down arrow advance to the next control, so Down no longer moves
        ' within the picker.
        If e.KeyValue = Keys.Enter OrElse e.KeyValue = Keys.Down Then

            SendKeys.Send("{Tab}")

        End If

    End Sub

    Private Sub Data_DateTimePicker_KeyPress(ByVal sender As Object, _
                                             ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                             Handles DataInicial_DateTimePicker.KeyPress, _
                                             DataFinal_DateTimePicker.KeyPress

        ' Character 13 is Enter; it is marked handled here because KeyDown has already turned it
        ' into a Tab.
        If Asc(e.KeyChar) = 13 Then

            e.Handled = True

        End If

    End Sub

    Private Function DadosOk() As Boolean

        DadosOk = False

        If _id_cliente = -1 Then

            MessageBox.Show(My.Resources.F42_MSG_SELECIONE_CLIENTE, _
                            My.Resources.ALL_TIT_CLIENTE)

            Me.Codigo_TextBox.Focus()

        ElseIf (DataInicial_DateTimePicker.Value >= DataFinal_DateTimePicker.Value) Then

            MessageBox.Show(My.Resources.F32_MSG_DATA_FINAL_INVALIDA, _
                            My.Resources.ALL_TIT_DATA)

            Me.DataFinal_DateTimePicker.Focus()

        Else

            DadosOk = True

        End If

    End Function

    Private Sub Pesquisa_Button_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
                                      Handles Pesquisa_Button.Click

        Dim m_Lista As New PesquisaCliente

        ' On success the fields are copied straight from the search result, without calling
        ' ClienteExiste.
        If m_Lista.AbrePesquisa = True Then

            _id_cliente = m_Lista.Id_Cliente

            _codigo = m_Lista.CodigoCliente

            Nome_label.Text = m_Lista.NomeCliente

            Me.Codigo_TextBox.Text = _codigo

            Me.Codigo_TextBox.Focus()

            ' Enter goes to the focused code box, whose KeyDown sends a Tab; the resulting
            ' LostFocus runs ClienteExiste again on the chosen code.
            SendKeys.Send("{ENTER}")

        End If

        m_Lista = Nothing

    End Sub

    Private Function ClienteExiste(ByVal Codigo As String) As Boolean

        ClienteExiste = False

        ' Trimming makes a code of only spaces count as empty.
        Codigo = Codigo.Trim

        If Codigo.Length > 0 Then

            Dim m_Cliente As New LerCliente

            If m_Cliente.ClienteExiste(Codigo.ToString) Then

                _id_cliente = m_Cliente.Id_Cliente
                _codigo = m_Cliente.CodigoCliente
                Nome_label.Text = m_Cliente.NomeCliente

                Codigo_TextBox.Text = _codigo

                ClienteExiste = True

            Else

                Nome_label.Text = My.Resources.ALL_MSG_CLIENTE_NAO_EXISTE
                ' Only the id is reset; _codigo keeps whatever the previous successful lookup
                ' stored.
                _id_cliente = -1

            End If

            m_Cliente = Nothing

        Else

            ' An empty code returns False and resets the id, so DadosOk refuses Accept.
            Nome_label.Text = "informe o código do cliente"
            _id_cliente = -1

        End If

    End Function

End Class
