' Lets a waiter enter a numeric code of up to four characters, by keyboard or on‑screen digit
' buttons, then looks the code up in the Garcons table and passes the id and name to
' frmQuadroContas. On load it reads a Parametros flag that decides whether the typed digits are
' masked, and it restores the form position that FormClosed saves again. Enter is routed to the
' accept button, so typed and clicked codes go through the same validation. On acceptance the
' account board is created and shown if it does not yet exist, or refreshed if it exists and is
' enabled. Any failure clears the box and shows a warning.
Imports System.Data.OleDb

Public Class frmSelecaoGarcom
    ''' <summary>
    ''' The same array goes to the position read on load and to the save on close, so both work with
    ''' one set of values.
    ''' </summary>
    Private maDimensaoForm() As Integer = {180, 180}

#Region "Abertura do formulário"
    Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lsSql As String
        Dim loResultado As Object

        Me.Icon = My.Resources.Garcom_ico

        'Lê a posição do formulário
        LerPosicaoForm(Me, maDimensaoForm)

        'Caso a inclusão do código do garçom esteja marcada como não digitável
        'Mascara os caracteres digitados no campo 
        loResultado = False
        ' loResultado is preset to False so the CBool test below leaves masking off unless the
        ' call supplies a true value.
        lsSql = "SELECT OcultarDigCodGarcom FROM Parametros WHERE Id = 1"
        Call RegistroExiste(lsSql, loResultado)
        If CBool(loResultado) Then
            Me.CodigoGarcom_TextBox.PasswordChar = "*"c
        End If

        ' MaxLength only limits what is typed, not text assigned from code, so Button_Click keeps
        ' its own four‑character check.
        Me.CodigoGarcom_TextBox.MaxLength = 4

        Me.CodigoGarcom_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
    End Sub

    Private Sub frmSelecaoGarcom_FormClosed(ByVal Sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Salva a posição do formulário
        SalvaPosicaoForm(Me, maDimensaoForm)
    End Sub
#End Region

#Region "Teclas de atalho"
    Private Sub Formulario_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If (e.Control And (e.KeyCode = Keys.F10)) Then
            Me.Close()
        End If
    End Sub
#End Region

#Region "Acerto do Help"
    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Selecao_Garcom_Codigo)
    End Sub
#End Region

#Region "Construção do código do Garçom digitando"
    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button0.Click, Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        ' With "12" in the box, a button whose Tag is "7" gives "127". Once four characters are
        ' present, further clicks are ignored.
        If (Me.CodigoGarcom_TextBox.Text.Length < 4) Then
            Me.CodigoGarcom_TextBox.Text &= DirectCast(sender, Button).Tag.ToString
            Call FocoCodigoGarcom()
        End If
    End Sub

    Private Sub Limpar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Limpar_Button.Click
        If (Me.CodigoGarcom_TextBox.TextLength > 0) Then
            ' Keeps all but the last character, so "127" becomes "12". An empty box is left as is,
            ' but focus still returns to it.
            Me.CodigoGarcom_TextBox.Text = Mid$(Me.CodigoGarcom_TextBox.Text, 1, Me.CodigoGarcom_TextBox.TextLength - 1)
        End If
        Call FocoCodigoGarcom()
    End Sub

    ''' <summary>
    ''' By default the caret goes to the end, so typing continues after any digits added by the
    ''' buttons.
    ''' </summary>
    Private Sub FocoCodigoGarcom(Optional ByVal StartZero As Boolean = False)
        With Me.CodigoGarcom_TextBox
            .Focus()
            If (StartZero) Then
                .SelectionStart = 0
            Else
                .SelectionStart = .TextLength
            End If
        End With
    End Sub
#End Region

#Region "Controle da tecla <Enter>"
    Private Sub CodigoGarcom_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles CodigoGarcom_TextBox.KeyPress
        Call SoNumero(e.KeyChar, 0, "")
    End Sub

    Private Sub CodigoOperador_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodigoGarcom_TextBox.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            Me.Aceitar_Button.PerformClick()
        End If
    End Sub
#End Region

#Region "Aceitar o código do Garçom"
    Private Sub Aceitar_Button_Click(sender As System.Object, e As System.EventArgs) Handles Aceitar_Button.Click
        Dim loConn As OleDbConnection
        Dim lsSql As String
        Dim loResultado As Object

        Try
            ' AndAlso keeps CInt from running on empty text. Non‑numeric text makes CInt throw,
            ' and that exception is caught below. A code such as "0000" fails the > 0 test and
            ' gets the "inform code" message.
            If (Me.CodigoGarcom_TextBox.Text.Trim.Length > 0) AndAlso (CInt(Me.CodigoGarcom_TextBox.Text) > 0) Then
                loConn = New OleDbConnection()
                ' If the connection cannot be opened, nothing else happens here: no message is
                ' shown and the code stays in the box.
                If (AbreConexaoBancoDados(loConn, True, Nothing)) Then
                    ' Using takes the connection that AbreConexaoBancoDados opened, so an
                    ' exception below still closes it.
                    Using loConn
                    lsSql = "SELECT Nome FROM Garcons " & _
                            "WHERE Id_Garcom = @Id_Garcom"

                    loResultado = String.Empty
                    Using loCommand As New OleDbCommand
                        loCommand.Connection = loConn
                        ' OleDb binds parameters by position, so this single value fills the one
                        ' placeholder in the query.
                        loCommand.Parameters.AddWithValue("@Id_Garcom", Me.CodigoGarcom_TextBox.Text)
                        If (RegistroExiste(loCommand, lsSql, loResultado)) Then
                            ' A board that is not yet created gets its properties before Show. An
                            ' existing board is only updated while it is enabled, but the code box
                            ' is cleared in either case.
                            If Not (frmQuadroContas.Created) Then
                                frmQuadroContas.MdiParent = MDIParent1
                                frmQuadroContas.Origem = 1
                                frmQuadroContas.Id_Garçom = CInt(Me.CodigoGarcom_TextBox.Text)
                                frmQuadroContas.Nome_Garçom = loResultado.ToString
                                frmQuadroContas.Show()
                            Else
                                If (frmQuadroContas.Enabled) Then
                                    frmQuadroContas.Origem = 1
                                    frmQuadroContas.Id_Garçom = CInt(Me.CodigoGarcom_TextBox.Text)
                                    frmQuadroContas.Nome_Garçom = loResultado.ToString
                                    frmQuadroContas.ApresentaDadosGarcom()
                                End If
                            End If

                            Me.CodigoGarcom_TextBox.Text = String.Empty
                        Else
                            ' Throwing here disposes the command and the connection through the
                            ' Using blocks before the Catch runs.
                            Throw New Exception(My.Resources.F41_CODIGO_NAO_CADASTRADO)
                        End If
                    End Using
                    loConn.Close()
                    End Using
                End If
            Else
                Throw New Exception(My.Resources.F41_MSG_INFORME_CODIGO_GARCOM)
            End If
        Catch ex As Exception
            ' Every failure ends here, including lookup misses, conversion errors and database
            ' exceptions, so the box is emptied before the warning appears.
            Me.CodigoGarcom_TextBox.Text = String.Empty
            MessageBox.Show(ex.Message, My.Resources.F41_TIT_CODIGO_GARCOM, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Call FocoCodigoGarcom()
        End Try
    End Sub
#End Region

End Class
