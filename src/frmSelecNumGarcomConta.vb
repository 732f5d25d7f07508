' Collects a waiter code and an account code, typed or entered through an on-screen numeric
' keypad, checks both against the database, and hands the resulting ids, names and fees to
' SelecFormComanda.SelecionaFormSimples. Load reads the display options from Parametros and leaves
' m_Cn created but closed; each validation reopens that same connection and closes it in its
' Finally block. GarcomExiste and ContaExiste fill the m-prefixed fields that Aceitar then passes
' on, so Aceitar runs both checks, waiter first, before the hand-off. Keypad clicks become
' keystrokes, so they go through the same key handlers as the physical keyboard.
Imports System.Data.OleDb
Imports System.Xml.XPath
Imports Microsoft.Reporting.WinForms
Imports System.Resources

Public Class frmSelecNumGarcomConta
    ''' <summary>
    ''' Created by Conexao.AbreConexaoBancoDados in Load and then reused: GarcomExiste and
    ''' ContaExiste call Open and Close on it directly, so Load must have set it before either runs.
    ''' </summary>
    Dim m_Cn As OleDbConnection
    Private mbShowMultiplasComandas As Boolean = False
    ''' <summary>
    ''' Both ids hold the last validated value and are set to -1 whenever the matching check fails.
    ''' </summary>
    Private mIdGarcom As Integer = 0
    Private mIdConta As Integer = 0
    Private mNomeGarcom As String = String.Empty
    Private mNomeConta As String = String.Empty
    Private mTaxaServico As Single = 0
    Private mTaxaEntrega As Decimal = 0
    ''' <summary>
    ''' Fallback caption only; Load replaces it with the label's designer text, which ShowNameGarcom
    ''' restores when no waiter is valid.
    ''' </summary>
    Private mTextLabel1 As String = "Código do Garçom"
#Region "Dimensão inicial fixa para evitar erro máquinas monitor de 15"
    ''' <summary>
    ''' The same array is passed to LerPosicaoForm and SalvaPosicaoForm, so the size is read and
    ''' saved through one place.
    ''' </summary>
    Private maDimensaoForm() As Integer = {50, 50}
#End Region
    Private Sub Formulario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = My.Resources.Comanda_ico   ' Icone do sistema
        ' Lê a Dimensão do Form na tabela perfil_uzuario
        ConfigForm.LerPosicaoForm(Me, maDimensaoForm)
        ' After the stored position is applied, a maximized state is undone so the form opens at
        ' normal size.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
        mTextLabel1 = CodigoGarcom_Label.Text
        Dim OcultarDigCodGarcom As Boolean = False
        ' Parametros holds one settings row, Id 1; if the connection fails or the row is missing,
        ' both options stay False.
        Dim sSQL As String = "SELECT OcultarDigCodGarcom, ShowMultiplasComandas FROM Parametros WHERE Id = 1"
        If Conexao.AbreConexaoBancoDados(m_Cn, True, Nothing) Then
            Dim dr = Oper_Dados.GetDataReader(m_Cn, sSQL)
            If dr.Read Then
                mbShowMultiplasComandas = dr.Item("ShowMultiplasComandas")
                OcultarDigCodGarcom = (dr.Item("OcultarDigCodGarcom"))
            End If
            dr.Close()
            ' Closed right away; the object itself is kept for the later Open calls in the
            ' validation functions.
            m_Cn.Close()
        End If
        If OcultarDigCodGarcom Then CodigoGarcom_TextBox.PasswordChar = "*"
        ' The waiter code takes up to 4 digits and the account code up to 13; a 13-digit account
        ' code is beyond Integer range, so CInt in ContaExiste throws and the Catch shows that
        ' exception's message.
        CodigoGarcom_TextBox.MaxLength = 4
        CodigoGarcom_TextBox.TextAlign = HorizontalAlignment.Left

        CodigoConta_TextBox.MaxLength = 13
        CodigoConta_TextBox.TextAlign = HorizontalAlignment.Left

        ConfiguraTecladoVirtual()       ' Inicia o teclado Virtual
    End Sub
    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Alterando a dimensão do Form            
        ConfigForm.SalvaPosicaoForm(Me, maDimensaoForm)
    End Sub
    Private Sub Formulario_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.Control AndAlso e.KeyCode = Keys.F10 Then
            Me.Close()
        End If
    End Sub
    ' Chamada do HELP do Form
    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Selecao_Codigo_Garcom_e_Conta)
    End Sub
    ' Só aceita a entrada de números
    Private Sub Codigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodigoConta_TextBox.KeyPress, CodigoGarcom_TextBox.KeyPress
        With e
            ' Every key in either box, including keystrokes sent by the on-screen keypad, passes
            ' through SoNumero.
            SoNumero(.KeyChar, 0, "")
        End With
    End Sub
    ' Position cursor in the text
    Private Sub CodigoGarcom_TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodigoGarcom_TextBox.GotFocus
        If Me.CodigoGarcom_TextBox.TextLength > 0 Then
            Me.CodigoGarcom_TextBox.SelectAll()
        End If
    End Sub
    Private Sub CodigoGarcom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodigoGarcom_TextBox.KeyDown
        ' Pressionando enter leva o foco para o campo seguinte
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Down Then
            Me.CodigoConta_TextBox.Focus()
        End If
    End Sub
    Private Sub CodigoConta_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodigoConta_TextBox.Enter
        ' Position cursor in the text
        If Me.CodigoConta_TextBox.TextLength > 0 Then
            Me.CodigoConta_TextBox.SelectAll()
        End If
    End Sub
    Private Sub CodigoGarcom_TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodigoGarcom_TextBox.LostFocus
        ' Silent check (showmsg False): leaving the box only switches the label to the waiter's
        ' name or back to the caption, and empties the box when it holds nothing or zero.
        GarcomExiste(CodigoGarcom_TextBox.Text, False)
    End Sub
    Private Sub CodigoConta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodigoConta_TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Aceitar()
        ElseIf e.KeyCode = Keys.Up Then
            Me.CodigoGarcom_TextBox.Focus()
        End If
    End Sub
    Private Sub Aceitar()
        ' Both checks run again here even if LostFocus already passed, stopping at the first
        ' failure; only when both succeed do the fields match the current entries for the
        ' hand-off.
        If Not GarcomExiste(CodigoGarcom_TextBox.Text) Then Exit Sub
        If Not ContaExiste(CodigoConta_TextBox.Text) Then Exit Sub
        SelecFormComanda.SelecionaFormSimples(mIdConta, mNomeConta, mIdGarcom, mNomeGarcom, mTaxaServico, mTaxaEntrega, FormOrigem.QuadroSelNumGarcConta, mbShowMultiplasComandas)
    End Sub
    ' Validação do Garçom
    Private Function GarcomExiste(ByVal CodigoGarcom As String, Optional showmsg As Boolean = True) As Boolean
        GarcomExiste = False
        Try
            ' Validates the text box contents directly. Empty or zero goes to the Else branch;
            ' non-numeric text or a value beyond Integer range makes CInt throw straight into the
            ' Catch.
            If CodigoGarcom_TextBox.Text.Trim.Length > 0 AndAlso CInt(CodigoGarcom_TextBox.Text) > 0 Then
                m_Cn.Open()
                Dim sSQL As String = "SELECT Nome FROM Garcons WHERE Id_Garcom = @Id_Garcom"
                Using command = New OleDbCommand
                    command.Connection = m_Cn
                    command.Parameters.AddWithValue("@Id_Garcom", CodigoGarcom_TextBox.Text)
                    Dim dr = Oper_Dados.GetDataReader(command, sSQL)
                    If dr.Read Then
                        mIdGarcom = CInt(CodigoGarcom_TextBox.Text)
                        mNomeGarcom = dr.Item("Nome").ToString
                        GarcomExiste = True
                    End If
                    dr.Close()
                    If Not GarcomExiste Then
                        ' A missing row is turned into an exception so it shares the Catch path:
                        ' id set to -1, then the optional message and refocus.
                        Throw New Exception(My.Resources.F43_MSG_CODIGO_GARCOM_NAO_EXISTE)
                    End If
                End Using
            Else
                CodigoGarcom_TextBox.Text = String.Empty
                Throw New Exception(My.Resources.F41_MSG_INFORME_CODIGO_GARCOM)
            End If
        Catch ex As Exception
            mIdGarcom = -1
            If showmsg Then
                MessageBox.Show(ex.Message, My.Resources.F41_TIT_CODIGO_GARCOM, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CodigoGarcom_TextBox.Focus()
            End If
        Finally
            m_Cn.Close()
        End Try
        ' Runs after Finally on success and failure alike, so the label always follows the result
        ' of the last check.
        ShowNameGarcom(GarcomExiste)
    End Function

    Private Sub ShowNameGarcom(existe As Boolean)
        If existe Then
            ' Only the first 14 characters of the name are shown; brown marks a confirmed waiter.
            CodigoGarcom_Label.Text = Microsoft.VisualBasic.Left(mNomeGarcom, 14)
            CodigoGarcom_Label.ForeColor = Color.Brown
        Else
            CodigoGarcom_Label.Text = mTextLabel1
            CodigoGarcom_Label.ForeColor = Color.Black
        End If
    End Sub

    ' Validação da Conta
    Private Function ContaExiste(ByVal CodigoConta As String) As Boolean
        ContaExiste = False
        Try
            ' Same guards as the waiter check, but here the message is always shown because there
            ' is no silent mode.
            If CodigoConta_TextBox.Text.Trim.Length > 0 AndAlso CInt(CodigoConta_TextBox.Text) > 0 Then
                Dim sSQL As String = String.Empty
                Dim IdClienteEfetivo As Integer = -1
                mIdConta = CInt(CodigoConta_TextBox.Text)
                ' Reset so a delivery fee from an earlier lookup doesn't carry over to a table
                ' account.
                mTaxaEntrega = 0
                m_Cn.Open()
                Using command = New OleDbCommand
                    command.Connection = m_Cn
                    command.Parameters.AddWithValue("@Id_Conta", mIdConta)
                    ' Codes above 99999 are client codes. Example: 123456 finds the Clientes row
                    ' with Codigo 123456; if its Id_Cliente is 42, Contas is then searched for
                    ' Id_Conta 42 and the client's fees are kept. A code of 15 skips this and
                    ' looks up Contas 15 directly. If no Clientes row matches, mIdConta stays
                    ' 123456 and Contas is searched with that.
                    If mIdConta > 99999 Then ' Êntão é um código de delivery deve ir na tabela clientes e saber qual é o idcliente dessa conta
                        sSQL = "SELECT Id_Cliente, TaxaServico, TaxaEntrega FROM Clientes WHERE Codigo = @Id_Conta"
                        Dim drCliente = Oper_Dados.GetDataReader(command, sSQL)
                        If drCliente.Read Then
                            mIdConta = drCliente.Item("Id_Cliente")
                            IdClienteEfetivo = mIdConta
                            mTaxaServico = CToSng(drCliente.Item("TaxaServico"))
                            mTaxaEntrega = CToDec(drCliente.Item("TaxaEntrega"))
                        End If
                        drCliente.Close()
                    End If
                    sSQL = "SELECT Nome, TaxaServico FROM Contas WHERE Id_Conta = @Id_Conta"
                    ' OleDb binds parameters by position, so the single parameter added above is
                    ' reused for the second query by changing its value.
                    command.Parameters(0).Value = mIdConta
                    Dim dr = Oper_Dados.GetDataReader(command, sSQL)
                    If dr.Read Then
                        mNomeConta = dr.Item("Nome").ToString
                        ' The Contas fee is used unless a Clientes row supplied the client's own fee.
                        ' mTaxaEntrega is reset above and set only in the delivery branch, so
                        ' otherwise it stays 0.
                        If IdClienteEfetivo = -1 Then
                            mTaxaServico = CToSng(dr.Item("TaxaServico"))
                        End If
                        ContaExiste = True
                    Else
                        ' Caught below, where mIdConta becomes -1, the message is shown and focus
                        ' returns to the account box.
                        Throw New Exception(My.Resources.F43_MSG_CODIGO_CONTA_NAO_EXISTE)
                    End If
                    dr.Close()
                End Using
            Else
                CodigoConta_TextBox.Text = String.Empty
                Throw New Exception(My.Resources.F43_MSG_INFOR_CODIGO_CONTA)
            End If
        Catch ex As Exception
            mIdConta = -1
            MessageBox.Show(ex.Message, My.Resources.ALL_TIT_CODIGO_DA_CONTA, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CodigoConta_TextBox.Focus()
        Finally
            m_Cn.Close()
        End Try
    End Function
    ' Liga as teclas do teclado virtual aos seus eventos
    Private Sub ConfiguraTecladoVirtual()
        ' Wired at runtime from Load; all ten digit keys share Button_Click.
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
        AddHandler BackSpace_Button.Click, AddressOf BackSpace_Button_Click
        AddHandler Clear_Button.Click, AddressOf Clear_Button_Click
        AddHandler Enter_Button.Click, AddressOf Enter_Button_Click
    End Sub

    Private Sub Button_Click(sender As Object, e As EventArgs)
        ' The keypad keys are Labels whose Tag holds the key text. Braces make SendKeys send it
        ' literally, e.g. Tag "7" becomes "{7}" and types 7; a Label is not selectable, so focus
        ' stays on the text box that receives it.
        Dim Tecla As String = CType(sender, Label).Tag.ToString.Trim
        Dim sAscii As String = "{" & Tecla & "}"
        SendKeys.Send(sAscii)
    End Sub

    Private Sub BackSpace_Button_Click(sender As Object, e As EventArgs)
        Dim oTextBox As TextBox
        oTextBox = TextBoxEmFoco()
        If oTextBox IsNot Nothing Then
            Dim lTextLength = oTextBox.TextLength
            If lTextLength > 0 Then
                ' Always drops the last character, whatever the caret position, then FocoCampo
                ' puts the caret back at the end.
                oTextBox.Text = oTextBox.Text.Substring(0, lTextLength - 1)
                FocoCampo(oTextBox)
            End If
        End If
    End Sub
    Private Sub Enter_Button_Click(sender As Object, e As EventArgs)
        ' Mirrors the Enter key: from the waiter box it moves on, from the account box it submits,
        ' and with neither focused nothing happens.
        If CodigoGarcom_TextBox.Focused Then
            CodigoConta_TextBox.Focus()
        ElseIf CodigoConta_TextBox.Focused Then
            Aceitar()
        End If
    End Sub
    Private Sub Clear_Button_Click(sender As Object, e As EventArgs)
        Dim oTextBox As TextBox = Nothing
        oTextBox = TextBoxEmFoco()
        ' Does nothing when neither entry box has focus.
        If oTextBox IsNot Nothing Then
            oTextBox.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Focuses the box and places the caret at the end, or at the start when StartZero is True.
    ''' </summary>
    Private Sub FocoCampo(ByRef myTextBox As TextBox, Optional StartZero As Boolean = False)
        If myTextBox IsNot Nothing Then
            myTextBox.Focus()
            If StartZero Then
                myTextBox.SelectionStart = 0
            Else
                myTextBox.SelectionStart = myTextBox.TextLength
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when neither entry box has focus, which the keypad handlers take as nothing
    ''' to do.
    ''' </summary>
    Private Function TextBoxEmFoco() As System.Windows.Forms.TextBox
        Dim Result As TextBox = Nothing
        If CodigoGarcom_TextBox.Focused Then
            Result = CodigoGarcom_TextBox
        ElseIf CodigoConta_TextBox.Focused Then
            Result = CodigoConta_TextBox
        End If
        Return Result
    End Function
End Class
