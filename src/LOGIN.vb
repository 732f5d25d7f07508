''' <summary>
''' Checks a user against the Usuarios table and keeps the matched record's fields for callers to
''' read through the properties. Confere opens m_Cn and, when origem is 0 and the parameter allows
''' it, accepts the Windows account directly. Otherwise it loops a login dialog through
''' DadosConfere, and on success it loads permissions before closing the connection. DadosConfere
''' compares the typed password with the stored encrypted one and a control value, and falls back to
''' alternative passwords. LerCadastroUsuarios fills every user field from one row and relies on
''' m_Cn already being open.
''' </summary>
Public Class Login
    ''' <summary>
    ''' A value of 0 enables the Windows-login shortcut and hides error boxes in Confere.
    ''' </summary>
    Private m_Origem As Integer = 1
    Private m_Login As String = String.Empty
    Private m_Senha As String = String.Empty
    Private m_Usuario As String = String.Empty
    ''' <summary>
    ''' These defaults stand until LerCadastroUsuarios reads a row or the alternative-password path
    ''' overwrites them.
    ''' </summary>
    Private m_IdPapel As Integer = 1
    Private m_IdUsuario As Integer = 1
    Private m_IdNivel As Integer = 0
    Private m_ToolBar As Boolean = True
    Private m_StatusBar As Boolean = True
    Private m_IdGarcom As Integer = 0
    Private m_Cn As OleDb.OleDbConnection = Nothing

    Public WriteOnly Property Origem() As Integer
        Set(ByVal value As Integer)
            m_Origem = value
        End Set
    End Property
    ReadOnly Property Usuario() As String
        Get
            Return m_Usuario
        End Get
    End Property
    ReadOnly Property Id_Usuario() As Integer
        Get
            Return m_IdUsuario
        End Get
    End Property
    ReadOnly Property Id_Papel() As Integer
        Get
            Return m_IdPapel
        End Get
    End Property
    ReadOnly Property Id_Nivel() As Integer
        Get
            Return m_IdNivel
        End Get
    End Property
    ReadOnly Property ac() As String
        Get
            Return m_Login
        End Get
    End Property
    ReadOnly Property BarraFerramentas() As Boolean
        Get
            Return m_ToolBar
        End Get
    End Property
    ReadOnly Property BarraStatus() As Boolean
        Get
            Return m_StatusBar
        End Get
    End Property
    ReadOnly Property Id_Garcom() As Integer
        Get
            Return m_IdGarcom
        End Get
    End Property

    ''' <summary>
    ''' Returns True when a user is accepted. retorno is reset to 0 and becomes -1 only when the
    ''' connection cannot be opened.
    ''' </summary>
    Public Function Confere(Optional ByRef retorno As Integer = 0) As Boolean
        Dim bRetorno As Boolean = False
        retorno = 0
        Try
            If AbreConexaoBancoDados(m_Cn, True, Nothing) Then
                Dim sqy As String
                Dim Login As String
                Dim bConfere As Boolean = False 'necessário ler a senha
                If m_Origem = 0 Then 'TELA INICIAL...se origem=caixa não validar wind

                    '- Aceita loginWindows?
                    sqy = "SELECT AceitarLoginWindows FROM Parametros WHERE Id = 1"
                    ' The Windows account is tried only when this query's result is true;
                    ' otherwise control falls through to the dialog.
                    If Oper_Dados.GetFirstColumn(m_Cn, sqy, 0) Then
                        Login = UsuarioLogado()
                        '- Cadastro dos login DEVE ser minusculo...

                        Login = Login.ToLower().Trim()
                        Dim Controle As String = String.Empty

                        '- Onde login é o Primary key o login é minúsculo.
                        If LerCadastroUsuarios(Login, True, Controle) Then
                            ' A record found this way is accepted without any password check.
                            If m_Login.ToLower() = Login Then
                                bRetorno = True  ' Não necessita de checar a senha ???
                            End If
                        End If

                    End If

                End If

                ' Jumps past the dialog to the end of the Try, so Finally still loads permissions
                ' and closes the connection.
                If bRetorno = True Then GoTo ProcessaRetorno '- Login feito, bRetorno = True

                Dim fLogin As New frmLogin

                fLogin.Origem = m_Origem

                Dim bLoop As Boolean = False
                ' The dialog is shown again after each failed check; only a valid OK or closing
                ' the dialog another way ends the loop.
                While Not bLoop
                    If fLogin.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        If DadosConfere(fLogin.Login.Trim(), fLogin.Senha.Trim()) Then
                            bRetorno = True
                            bLoop = True
                        End If
                    Else
                        bLoop = True
                    End If
                End While
                fLogin.Dispose()
            Else
                retorno = -1
                ' Thrown so that the catch can report it; with origem 0 no message is shown.
                Throw New Exception("Não foi possivel abrir conexão com o banco de dados.")
            End If
ProcessaRetorno:
        Catch ex As Exception
            If m_Origem <> 0 Then
                MessageBox.Show(ex.Message, "Login")
            End If
        Finally
            ' Permissions load while m_Cn is still open, using the level and role left by the last
            ' user read or by the alternative-password path.
            If m_Cn.State = ConnectionState.Open Then
                If bRetorno Then ' => OK
                    Dim sPermissao() As Boolean
                    GetPermissao(sPermissao, 0, m_Cn, m_IdNivel, m_IdPapel)
                End If
                m_Cn.Close()
            End If
        End Try
        Return bRetorno
    End Function

    '-Aqui faz a conferencia do login e senha confrontando os dados armazenados no computador
    Private Function DadosConfere(ByVal Login As String, ByVal Senha As String) As Boolean
        Dim bRetorno As Boolean = False
        ' bAlternativo is the method's real result: it is set both on a normal match and on an
        ' alternative-password match.
        Dim bAlternativo As Boolean = False
        Try
            ' Blank input throws, and the catch shows the text as a warning.
            If Login.Trim.Length = 0 Then Throw New Exception("Login em branco!")
            If Senha.Trim.Length = 0 Then Throw New Exception("Senha em branco!")

            Login = Login.ToLower()

            Dim Controle As String = String.Empty
            '- Teste de checagem
            bRetorno = LerCadastroUsuarios(Login, True, Controle)
            If bRetorno Then 'Conta foi encontrada

                ' m_Login was just filled from the found row, so this compares the stored
                ' lower-cased login with the typed one.
                If Login = m_Login Then 'mesmo login OK

                    Dim enc As New Encryptação

                    ' The typed password is encrypted with the login as the second argument and
                    ' then compared with the stored Senha text.
                    Dim sSenhaEnc As String = enc.Encrypta(Senha, Login) 'senha criptografada 

                    If m_Senha = sSenhaEnc Then 'conta e senha OK

                        '- A tabela usuários teve alguma alteração ?
                        Dim gControle = GeraControle.GetControle(m_Login, Senha, m_IdPapel, 25)

                        ' The control value is recomputed from login, typed password, role and 25,
                        ' then compared with the stored Controle column. A mismatch denies access
                        ' even when the password matched.
                        If Controle = gControle Then

                            bAlternativo = True '- Usuario conferido
                            ' Skips the remaining branches and goes straight to the end of the
                            ' Try.
                            GoTo VamosEmFrente

                        Else

                            Throw New Exception("Algum dado foi alterado na tabela de usuários!. Acesso negado.")

                        End If

                    Else 'o login ou a senha podem ter sido alterados

                        Dim fsalt As New SenhaAlternativa

                        ' Called with the login and the plain password when the stored password
                        ' does not match.
                        bAlternativo = fsalt.VerSenhasAlternativas(Login, Senha, True)

                        fsalt = Nothing

                        ' On success the fields are reloaded from the user with Id_Usuario 1, and
                        ' then the typed login replaces m_Login.
                        If bAlternativo Then
                            '- E testado no SenhaAlternativa
                            LerCadastroUsuarios("", False)
                            '- Os dados foram gravados em função do usuário, em sua instrução
                            '- Ela está encerrada neste momento. Usar os dados gerais que foram carregados.

                            m_Login = Login 'msmo do Usuário
                            ' Role 1 and level 0 are forced whatever the reloaded row held; these
                            ' are the values Confere passes to GetPermissao.
                            m_IdPapel = 1 ' Essencial ???????????
                            m_IdNivel = 0 ' Prevedendo uso de níveis
                        Else
                            Throw New Exception("Login ou senha do usuário não confere!")
                        End If
                    End If

                Else
                    Throw New Exception("Login ou senha do usuário não confere! (login inicial: admin, senha: admin).")
                End If
            Else
                ' An unknown login and a mismatch raise the same text, so the message does not
                ' reveal which one failed.
                Throw New Exception("Login ou senha do usuário não confere! (login inicial: admin, senha: admin).")
            End If
VamosEmFrente:

        Catch ex As Exception
            ' Once bAlternativo is True, no message is shown.
            If Not bAlternativo Then
                MessageBox.Show(ex.Message, "Login.DadosConfere", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Try
        Return bAlternativo
    End Function

    ''' <summary>
    ''' Reads one joined Usuarios/Papeis row and copies its columns into the m_ fields and Controle.
    ''' The row is found by lower-cased login or, when OpcaoLogin is False, by Id_Usuario 1. Returns
    ''' True only when a row is read; with no row every field keeps its previous value.
    ''' </summary>
    Private Function LerCadastroUsuarios(ByVal Login As String, Optional ByVal OpcaoLogin As Boolean = True, _
                                    Optional ByRef Controle As String = "") As Boolean
        Dim bRetorno As Boolean = False
        Try
            Using cmm As New OleDb.OleDbCommand
                Dim dr As OleDb.OleDbDataReader
                cmm.Connection = m_Cn

                Dim qy As String = "SELECT u.Id_Usuario, u.Usuario, u.Login, u.Senha, u.Id_Papel, " & _
                            "p.Nivel, u.Controle, u.ToolBar, u.StatusBar, u.Id_Garcom " & _
                            "FROM Usuarios AS u INNER JOIN Papeis AS p ON p.Id_Papel = u.Id_Papel"

                If OpcaoLogin Then
                    qy &= " WHERE u.Login = @Login"
                    ' The login is lowered here as well, so callers may pass it in any case.
                    cmm.Parameters.AddWithValue("@Login", Login.ToLower)
                Else
                    qy &= " WHERE u.Id_Usuario = @Id_Usuario"
                    cmm.Parameters.AddWithValue("@Id_Usuario", 1)
                End If
                '- recebe os dados do usuário, login e senha
                dr = Oper_Dados.GetDataReader(cmm, qy)

                If Not dr Is Nothing Then
                    Try
                    If Not dr.IsClosed Then
                        If dr.Read Then
                            Controle = dr.Item("Controle").ToString
                            m_IdUsuario = Converte.CToInt(dr.Item("Id_Usuario"), 0)
                            m_Usuario = dr.Item("Usuario").ToString.Trim
                            m_Login = dr.Item("Login").ToString.ToLower.Trim
                            m_Senha = dr.Item("Senha").ToString.Trim
                            m_IdPapel = Converte.CToInt(dr.Item("Id_Papel"), 0)
                            m_IdNivel = Converte.CToInt(dr.Item("Nivel"), 0)
                            ' CBool on a null ToolBar or StatusBar throws; the catch shows the
                            ' error and False is returned, while the fields set above keep their
                            ' new values.
                            m_ToolBar = CBool(dr.Item("ToolBar"))
                            m_StatusBar = CBool(dr.Item("StatusBar"))
                            m_IdGarcom = Converte.CToInt(dr.Item("Id_Garcom"), 0)
                            bRetorno = True
                        End If
                    End If
                    Finally
                    ' The reader is closed so that m_Cn has no open reader when later commands use
                    ' it.
                    If Not dr Is Nothing Then
                        If Not dr.IsClosed Then
                            dr.Close()
                        End If
                    End If
                    End Try
                End If

            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Login.LerCadastroUsuarios")
        End Try
        Return bRetorno
    End Function

End Class
