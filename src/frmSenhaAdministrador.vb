' Shows a password prompt and reports through SenhaOk whether the typed password matched one
' user's stored record. Load reads that user's login, encrypted password, role and control value
' once, through a connection set by the caller. Each OK click runs SenhaConfere against those
' cached fields, and the dialog closes with OK only on a match. Cancel closes with SenhaOk forced
' to False.
Imports System.Data.OleDb

''' <summary>
''' Dialog that checks the typed password against the user record with Id_Usuario (1 unless set). ConexaoOleDB
''' must be set before the form loads, because Load reads through that connection.
''' </summary>
Public Class frmSenhaAdministrador

    '
    ' Variáveis Membro
    Private m_cn As OleDbConnection
    Private m_SenhaOk As Boolean = False
    ''' <summary>
    ''' Set only when Load read a row. While False, SenhaConfere rejects every password.
    ''' </summary>
    Private m_RegExiste As Boolean = False
    Private m_Login As String = String.Empty
    Private m_Senha As String = String.Empty
    Private m_Controle As String = String.Empty
    Private m_IdPapel As Integer = 0
    ''' <summary>
    ''' Read in Load, so Id_Usuario must be set before the form is shown.
    ''' </summary>
    Private m_IdUsuario As Integer = 1

    '
    ' Propriedade(s)
    Public WriteOnly Property ConexaoOleDB() As OleDbConnection
        Set(ByVal value As OleDbConnection)
            m_cn = value
        End Set
    End Property

    Public WriteOnly Property Id_Usuario() As Integer
        Set(ByVal value As Integer)
            m_IdUsuario = value
        End Set
    End Property

    Public ReadOnly Property SenhaOk() As Boolean
        Get
            Return m_SenhaOk
        End Get
    End Property

    Private Sub frmSenhaAdministrador_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Login_ico

        ' Records whether this Load opened the connection, so Finally closes only what it opened
        ' and a caller's open connection stays open.
        Dim fechar_conexao As Boolean = False
        Dim sql As String = "SELECT u.Login, u.Senha, u.Id_Papel, p.Nivel, u.Controle " & _
                            "FROM Usuarios AS u " & _
                            "INNER JOIN Papeis AS p ON p.Id_Papel = u.Id_Papel " & _
                            "WHERE Id_Usuario = @Id_Usuario"

        Try

            If m_cn.State <> ConnectionState.Open Then
                m_cn.Open()
                fechar_conexao = True
            End If

            Using cmd As OleDbCommand = New OleDbCommand
                cmd.Connection = m_cn

                ' OleDb binds parameters by position, so this single parameter fills the one
                ' placeholder in the query.
                cmd.Parameters.AddWithValue("@Id_Usuario", m_IdUsuario)

                Dim drUsuario As OleDbDataReader = Oper_Dados.GetDataReader(cmd, sql)

                ' A Nothing or closed reader leaves m_RegExiste False, which later makes
                ' SenhaConfere report an error.
                If Not drUsuario Is Nothing AndAlso Not drUsuario.IsClosed Then
                    If drUsuario.Read Then
                        m_Controle = drUsuario.Item("Controle").ToString
                        m_Login = drUsuario.Item("Login").ToString.Trim
                        m_Senha = drUsuario.Item("Senha").ToString.Trim
                        m_IdPapel = CInt(drUsuario.Item("Id_Papel"))
                        m_RegExiste = True
                    End If
                    If Not drUsuario Is Nothing AndAlso Not drUsuario.IsClosed Then
                        drUsuario.Close()
                    End If
                End If

            End Using

        Catch ex As Exception
            ' Load errors are shown but do not stop the form from opening. m_RegExiste stays False
            ' in that case.
            MessageBox.Show(ex.Message, My.Resources.F20_TIT_SENHA_ADM_PRINCIPAL, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If fechar_conexao Then
                m_cn.Close()
            End If
        End Try
    End Sub

    Private Sub frmSenhaAdministrador_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        SenhaAdmin.Focus()
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Trimmed so that surrounding spaces never count, just as the stored Login and Senha were
        ' trimmed in Load.
        SenhaAdmin.Text = SenhaAdmin.Text.Trim()

        m_SenhaOk = SenhaConfere(SenhaAdmin.Text)

        ' On a failed check the dialog stays open for another attempt.
        If m_SenhaOk Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        m_SenhaOk = False
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when a record was loaded, the encrypted input equals the stored password,
    ''' and the regenerated control equals the stored one. Every failure throws a resource message
    ''' that the Catch shows, leaving the result False.
    ''' </summary>
    Private Function SenhaConfere(ByVal Senha As String) As Boolean

        Dim ret As Boolean = False

        Try
            '
            ' Caso o campo senha esteja em branco
            If Senha.Length = 0 Then
                Throw New Exception(My.Resources.F44_MSG_SENHA_EM_BRANCO)
            End If

            '
            ' Verifica se existe registro
            If m_RegExiste Then

                '
                ' Verifica a senha
                Dim Crypto As Encryptação = New Encryptação
                ' The lowercased login is the key, so the case of the stored login does not change
                ' the result.
                Dim s2 As String = Crypto.Encrypta(Senha, m_Login.ToLower())

                If m_Senha = s2 Then
                    '
                    ' Verifica o controle
                    Dim controle As String = GeraControle.GetControle(m_Login.ToLower(), Senha, m_IdPapel, 25)
                    ' The control is derived from login, password and role together. If any of
                    ' them differs from when it was stored, the check fails even though the
                    ' password matched.
                    If m_Controle = controle Then
                        ret = True
                    Else
                        Throw New Exception(My.Resources.F44_MSG_ALGUM_DADO_ALTERADO)
                    End If

                Else
                    Throw New Exception(My.Resources.F44_MSG_SENHA_ADM_PRINC_NAO_CONFERE)
                End If

            Else
                '
                ' Não existe a senha do Adm Principal
                Throw New Exception(My.Resources.F44_MSG_ERRO_DESCONHECIDO)
            End If

        Catch ex As Exception
            ' Masks the typed text with asterisks of the same length while the message box is up.
            SenhaAdmin.Text = New String("*"c, SenhaAdmin.Text.Trim.Length)
            MessageBox.Show(ex.Message, My.Resources.F20_TIT_SENHA_ADM_PRINCIPAL, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SenhaAdmin.Focus()
        End Try

        ' Cleared after both success and failure, so each attempt starts empty.
        SenhaAdmin.Text = String.Empty

        Return ret

    End Function

End Class
