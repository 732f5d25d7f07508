Imports Comanda.Oper_Dados
Imports Comanda.GeraControle
Imports System.Windows.Forms.Control
Imports System.Windows.Forms.TextBox
Imports System.Convert
Imports System.Windows.Forms.MessageBox

''' <summary>
''' Lets a user change their own password. Load reads the user's stored encrypted password from
''' Usuarios into mSenhaCrip and closes the connection. OK then checks the new password's length and
''' confirmation first. Only after those pass is the typed current password compared with the
''' decrypted stored value, and the new encrypted password and a control string are written back.
''' Identity fields default from m_Inicial and can be replaced through the write-only properties
''' before Load uses them.
''' </summary>
Public Class frmAlteraSenha

    ''' <summary>
    ''' Minimum length of the trimmed new password; for example, "abc" (3 characters) is rejected
    ''' and "abcd" is accepted.
    ''' </summary>
    Private Const TAM_MIN_SENHA As Integer = 4
    ''' <summary>
    ''' Used only as the selection length when a password box gets focus.
    ''' </summary>
    Private Const TAM_MAX_SENHA As Integer = 16

    ''' <summary>
    ''' These defaults are read from m_Inicial when the form is created. Setting a property after
    ''' Load does not change the password already read into mSenhaCrip.
    ''' </summary>
    Private mIdUsuario As Integer = m_Inicial.gidUsuario
    Private mLoginUsuario As String = m_Inicial.gsLoginUser
    Private mNomeUsuario As String = m_Inicial.gsNomeUsuario
    Private midPapel As Integer = m_Inicial.gidPapel

    Private m_Cn As OleDb.OleDbConnection

    Private mSenhaCrip As String = String.Empty

    Public WriteOnly Property IdUsuario() As Integer
        Set(ByVal Value As Integer)
            mIdUsuario = Value
        End Set
    End Property

    Public WriteOnly Property LoginUsuario() As String
        Set(ByVal Value As String)
            ' Normalized once here, so " Ana " becomes "ana". This value is the key argument for
            ' both decryption and encryption and is also passed to GetControle.
            mLoginUsuario = Value.Trim.ToLower
        End Set
    End Property

    Public WriteOnly Property NomeUsuario() As String
        Set(ByVal Value As String)
            mNomeUsuario = Value
        End Set
    End Property

    Public WriteOnly Property IdPapel() As Integer
        Set(ByVal Value As Integer)
            midPapel = Value
        End Set
    End Property


    Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
        Me.Icon = My.Resources.AlteraSenha_ico

        ' The connection is closed in Finally, so SenhaAtualCorreta must reopen it before
        ' updating.
        If AbreConexaoBancoDados(m_Cn, True, Nothing) Then
            Try
                Dim strSql As String

                strSql = "SELECT Senha FROM Usuarios WHERE Id_Usuario = @Id_Usuario"

                ' If the query throws, the message is shown and mSenhaCrip keeps its empty initial
                ' value.
                mSenhaCrip = GetFirstColumn(m_Cn, strSql, "*", New Object(1) {"@Id_Usuario", mIdUsuario}).ToString.Trim
            Catch ex As Exception
                MessageBox.Show(ex.Message, "load altera senha")
            Finally
                m_Cn.Close()
            End Try
        End If
    End Sub

    Private Sub Formulario_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Me.Text = Me.Text & " - " & mLoginUsuario

        SenhaAtual.Focus()
    End Sub

    Private Sub Formulario_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        m_Cn.Dispose()

        Me.Dispose()
    End Sub

    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Altera_Senha_Usuario)
    End Sub

    Private Sub CancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelarButton.Click
        Me.Close()
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' AndAlso keeps the database untouched until the new password passes both checks. The form
        ' stays open unless the update also succeeds.
        If NovaSenhasIguais() AndAlso SenhaAtualCorreta() Then
            Me.Close()
        End If
    End Sub

    Private Function SenhaAtualCorreta() As Boolean
        ' Stays False on a wrong current password or on any exception, which keeps the dialog
        ' open.
        SenhaAtualCorreta = False

        Dim enc As New Encryptação
        Dim strSenhaOriginal As String = ""

        Try
            strSenhaOriginal = enc.DesEncrypta(mSenhaCrip, mLoginUsuario)
            If SenhaAtual.Text = strSenhaOriginal Then
                ' The variable is reused to hold the new password encrypted with the login.
                strSenhaOriginal = enc.Encrypta(NovaSenha.Text, mLoginUsuario)
                ' The last argument, 25, matches the size given to the Controle parameter below.
                Dim strControle As String = GetControle(mLoginUsuario, NovaSenha.Text, midPapel, 25)

                ' Reopened here because Load closed the connection after reading.
                m_Cn.Open()
                Dim strSQL As String = "UPDATE Usuarios SET Senha = @Senha, Controle = @Controle WHERE Id_Usuario = @Id_Usuario"

                Dim cmd As OleDb.OleDbCommand = m_Cn.CreateCommand
                ' Parameters are added in the same order as the placeholders in the UPDATE, which
                ' OleDb needs because it binds parameters by position.
                CriarParametro(cmd, "Senha", DbType.String, 100, strSenhaOriginal, Nothing)
                CriarParametro(cmd, "Controle", DbType.String, 25, strControle, Nothing)
                CriarParametro(cmd, "Id_Usuario", DbType.Int32, 4, mIdUsuario, Nothing)
                ExecutaSQL(cmd, strSQL, True)
                m_Cn.Close()

                SenhaAtualCorreta = True
                MessageBox.Show(My.Resources.F04_MSG_SENHAALTERADA, My.Resources.F04_TIT_SENHAALTERADA, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                strSenhaOriginal = ""
                MessageBox.Show(My.Resources.F04_MSG_SENHANAOCONFERE, My.Resources.F04_TIT_SENHANAOCONFERE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                SenhaAtual.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Function NovaSenhasIguais() As Boolean
        ' Both boxes are trimmed in place, so the length and equality checks, and the value later
        ' encrypted, all use the trimmed text.
        NovaSenha.Text = NovaSenha.Text.Trim
        SenhaOutraVez.Text = SenhaOutraVez.Text.Trim

        ' The length check runs before the comparison, so a short password gets the size message
        ' even when the two entries differ.
        If NovaSenha.Text.Length < TAM_MIN_SENHA Then
            MessageBox.Show(String.Format(My.Resources.F04_MSG_TAMANHO_SENHA, TAM_MIN_SENHA), My.Resources.F04_TIT_TAMANHO_SENHA, MessageBoxButtons.OK, MessageBoxIcon.Information)
            NovaSenha.Focus()
            Return False
        End If

        If NovaSenha.Text = SenhaOutraVez.Text Then
            Return True
        Else
            MessageBox.Show(My.Resources.F04_MSG_SENHAS_DIFERENTES, My.Resources.F04_TIT_SENHAS_DIFERENTES, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            NovaSenha.Focus()
        End If

        Return False

    End Function

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SenhaAtual.GotFocus, NovaSenha.GotFocus, SenhaOutraVez.GotFocus
        ' Selects the existing text so that typing replaces it.
        CType(sender, TextBox).SelectionStart = 0
        CType(sender, TextBox).SelectionLength = TAM_MAX_SENHA
    End Sub

    Private Sub SenhaAtualTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SenhaAtual.KeyDown, NovaSenha.KeyDown, SenhaOutraVez.KeyDown
        Dim indice As Integer

        On Error Resume Next

        ' Select Case
        Select Case e.KeyValue
            Case Keys.Enter, Keys.Down
                ' Enter and Down act like Tab and move focus to the next control in tab order.
                SendKeys.Send("{TAB}")
            Case Keys.Up
                ' Up uses the box's Tag as its position: Tag 1 focuses SenhaAtual, Tag 2 focuses
                ' NovaSenha, and any other Tag leaves focus where it is.
                indice = CType(sender, TextBox).Tag
                If indice = 1 Then
                    SenhaAtual.Focus()
                ElseIf indice = 2 Then
                    NovaSenha.Focus()
                End If
        End Select
    End Sub

End Class
