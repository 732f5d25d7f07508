Imports System.Data.OleDb
Imports System.IO
Imports System.Reflection
''' <summary>
''' Reads, or deploys on first run, the database connection settings kept in the DataBase section of
''' 'Comanda.exe1.config'. DadosConexao is an ordinary Sub, not a VB constructor (that would be Sub
''' New), so it runs only when called.
''' </summary>
Public Class DadosConexao
    ' Dados de conexão.
    Private _stringConexao As String = "Provider=@provider;Data Source=@database;Jet OLEDB:Database Password=@pwd;"
    Private _pastaBancoDados As String = m_Inicial.gsPastaTrabalho
    Public ReadOnly Property String_Conexao As String
        Get
            Return _stringConexao
        End Get
    End Property
    Public ReadOnly Property Pasta_BancoDados As String
        Get
            Return _pastaBancoDados
        End Get
    End Property
    '
    Private Const PRIMEIRA_VEZ As Integer = 0
    ''' <summary>
    ''' Return codes of ImplantaBancoDados. DB_NAO_IMPLANTADO shares the value 0 with PRIMEIRA_VEZ.
    ''' </summary>
    Private Const DB_NAO_IMPLANTADO As Integer = 0
    Private Const DB_IMPLANTADO As Integer = 1
    Private Const DB_JA_EXISTE As Integer = 2

    ' Dados para conexão ao banco de dados.
    Public Sub DadosConexao()
        ' Any runtime error skips to the next statement. A failed step leaves its variables at
        ' their previous values instead of stopping startup.
        On Error Resume Next
        ' Nome da subchave na sessão de registro.
        Const Subkey As String = "DataBase"

        ' Inicializa com os dados do DataBase padrão.
        Dim sUsuario As String = "admin"
        Dim sServidor As String = "localhost"
        Dim sProvedor As String = "Microsoft.Jet.OLEDB.4.0"
        Dim sBanco As String = "DB_Comanda.MDB"
        Dim StrConexao As String = ""
        Dim sSenha As String = "admin"
        Dim conexao_ok As Boolean = False
        Dim i As Integer
        i = 0
        Dim conectado As Boolean = False
        ' Becomes DB_JA_EXISTE when the database file was already present. That lets the next pass
        ' connect with defaults even if "instalado" is still unreadable.
        Dim imp_db As Integer = 0   'Flag informando que a conexão não foi inplantada.

        ' Quando não houver os dads de conexão no arquivo 'Comanda.exe1.config' trata como erro e implanta o banco de dados.
        ' Neste caso os dados de conexão já foram automaticamente inseridos no arquivo de configuração.
        Do
            conectado = CBool(AppConfigTrab.LerAppConfig(Subkey, "instalado", "0", True, ""))

            ' Foi possivel obter os dados para conexão. 
            ' Obs.: Para a primeira vez deve ter criado com os dados padrão de instalação.
            If (conectado OrElse (imp_db = DB_JA_EXISTE)) Then
                ' Loga no banco de dados.
                If (conectado) Then
                    ' The eighth argument receives 'pastapedidos', the orders folder, not a
                    ' connection string. StrConexao is then handed to ConexaoPedidosMonitor as a
                    ' folder.
                    DadosConexaoApp(sUsuario, sSenha, sServidor, sProvedor, sBanco, _pastaBancoDados, _stringConexao, StrConexao, 0)
                Else
                    MessageBox.Show("Falha na leitura dos dados para conexão. Vou usar a conexão padrão." &
                                    vbNewLine & "A falha pode estar no arquivo de configuração 'Comanda.exe1.config' ... verifique.",
                                    "Falha: Leitura dados para conexão.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                ' Decodifica a senha.
                Dim enc As New Encryptação
                sSenha = enc.DesEncrypta(sSenha, "<CHAVE_CRIPTOGRAFIA>")   ' Recupera a senha codificada.
                ' Lowercasing here lets the keyword checks in SubstituiMacros match "Admin" or
                ' "ACCESS" as well.
                sSenha = sSenha.Trim.ToLower

                ' Faz a substituição dos macros.
                SubstituiMacros(sUsuario, sSenha, sServidor, sProvedor, sBanco, _pastaBancoDados, _stringConexao)

                '--> ENSURE FILES AND FOLDERS EXISTS <--
                '*************************************************************************************************************************************************
                If Not Directory.Exists(m_Inicial.gsPastaTrabalho) Then
                    Directory.CreateDirectory(m_Inicial.gsPastaTrabalho)
                End If
                If Not File.Exists(Oper_Diversas.AddPath(m_Inicial.gsPastaTrabalho, "Comanda.exe1.config")) Then
                    CopiaArqAppConf(m_Inicial.gsPastaTrabalho, False)
                End If
                '*************************************************************************************************************************************************

                Dim versao_App As String = My.Application.Info.Version.ToString.Trim
                If i = PRIMEIRA_VEZ Then
                    Dim dbVersao As String = AppConfigTrab.LerAppConfig("Outros", "VersaoApp", "0", True, "").ToString.Trim
                    Dim versaoBanco As Version = Nothing
                    If Not Version.TryParse(dbVersao, versaoBanco) OrElse versaoBanco < New Version(versao_App) Then
                        CopiaArquivosImagem(m_Inicial.gsPastaTrabalho)
                        AppConfigTrab.SalvaAppConfig("Outros", "VersaoApp", versao_App, True, "")
                    End If
                Else
                    ' After a deploy pass ImplantaBancoDados has already copied the images, so
                    ' only the version is recorded.
                    AppConfigTrab.SalvaAppConfig("Outros", "VersaoApp", versao_App, True, "")
                End If

                Call ConexaoPedidosMonitor(StrConexao)
                conexao_ok = True

                ' Se não foi possível conectar, implanta a cópia do banco de dados
            Else
                ' With Origem = 0 a fresh or existing deploy also writes "instalado" = 1, so the
                ' next pass normally reads conectado as True and connects.
                imp_db = ImplantaBancoDados(_pastaBancoDados, sBanco, 0)
                If (imp_db = DB_NAO_IMPLANTADO) Then
                    MessageBox.Show(My.Resources.C05_MSG_NAO_FOI_POSSIVEL_IMPLANTAR_DB, "Error: " & My.Resources.C05_TIT_IMPLANTA_BANCO_DADOS, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    End
                End If
                ' i counts deploy attempts. A second failed pass sets i to 2, which ends the loop
                ' and closes the app with the error message below.
                i += 1
            End If
        Loop Until conexao_ok Or i > 1

        ' Se já passou da primeira vez e o banco de dados exite, informa e finaliza.
        If (i > 1) Then
            MessageBox.Show("Falha na leitura dos dados para conexão." & vbNewLine &
                            "A falha pode estar no arquivo de configuração 'Comanda.exe1.config'",
                            "Erro: Leitura dados para conexão.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End
        ElseIf (imp_db = DB_IMPLANTADO) Then
            ' Only a database copied from the template on this run gets its default Windows login
            ' row written. An existing database keeps its users.
            If (conexao_ok) Then
                ImplantaLoginUsuarioWindows()
            End If
        End If
    End Sub

    ' Implanta dados padrões no Login do usuário Windows.
    Private Sub ImplantaLoginUsuarioWindows()
        Dim cnx As OleDbConnection = Nothing

        If Conexao.AbreConexaoBancoDados(cnx, False, Nothing) Then
            ' Any failure here is ignored. Startup continues without the default Windows login.
            Try
                '--> Cria variáveis.
                Dim Strdata As String
                Dim sdad As OleDbDataAdapter
                Dim sdad1 As New DataSet
                Dim sdt As DataTable

                '--> Configura SELECT.
                Strdata = "SELECT Id_Usuario, Usuario, Login, Senha, Controle, Id_Papel FROM Usuarios WHERE Id_Usuario = 2;"
                sdad = New OleDbDataAdapter(Strdata, cnx)
                sdad.Fill(sdad1)
                sdt = sdad1.Tables(0)
                ' Id_Usuario is set as the table key so the row can be matched when the update is
                ' built and applied.
                sdt.PrimaryKey = New DataColumn() {sdt.Columns("Id_Usuario")}

                '--> LOGIN.
                If (sdt.Rows.Count > 0) Then
                    Dim UsuarioWin As String = Ambiente.UsuarioLogado.ToLower.Trim

                    Dim enc_o As New Encryptação
                    Dim strLogin As String = sdt.Rows(0)("Login").ToString.ToLower
                    Dim Users As Integer = CType(sdt.Rows(0)("Id_Papel"), Integer)

                    Dim strSenha As String = "admin"
                    ' The stored login is replaced by the lowercased Windows user name, which is
                    ' also the encryption key of the password.
                    strLogin = UsuarioWin
                    ' The control value is built from the plain password. It must be computed
                    ' before strSenha is replaced by its encrypted form on the next line.
                    Dim Controle As String = GeraControle.GetControle(strLogin, strSenha, Users, 25)
                    strSenha = enc_o.Encrypta(strSenha, strLogin)

                    ' Atualiza as colunas pertencentes ao tipo de Usuário
                    With sdt.Rows(0)
                        .Item("Usuario") = My.Resources.C05_STR_USUARIO_WINDOWS
                        .Item("Senha") = strSenha
                        .Item("Login") = strLogin
                        .Item("Controle") = Controle
                    End With

                    ' Comando para UPDATE
                    sdad.UpdateCommand = GeraComandoOleDB.ComandBuilder(cnx, sdad1.Tables(0), "Usuarios", 1, Nothing, Nothing)
                    ' Atualiza o dataset com o UPDATE
                    sdad.Update(sdad1)
                    cnx.Close()
                End If
            Catch ex As Exception
            Finally
                cnx.Close()
            End Try
        End If
    End Sub

    ' Cria as pastas dos Pedidos.
    Private Sub ConexaoPedidosMonitor(PastaPedido As String)
        On Error Resume Next
        Dim Arquivo As String

        If Not Directory.Exists(PastaPedido) Then Directory.CreateDirectory(PastaPedido)

        ' Cria o banco de dados.
        Arquivo = Oper_Diversas.AddPath(PastaPedido, "Pedidos.MDB")
        ' Existing order and recipe databases are never overwritten. If the template is missing,
        ' the connection string still points at the absent file.
        If Not File.Exists(Arquivo) Then
            Dim Modelo As String = Oper_Diversas.AddPath(My.Application.Info.DirectoryPath, "Pedidos.MDB")
            If System.IO.File.Exists(Modelo) Then
                File.Copy(Modelo, Arquivo)
            End If
        End If

        ' Dados para conexão ao banco de dados
        m_Inicial.gsStrConexaoPedidos = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};", Arquivo)

        ' Cria o banco de dados para Receitas apenas para informar ao monitor.
        Arquivo = Oper_Diversas.AddPath(PastaPedido, "Receitas.MDB")
        If Not File.Exists(Arquivo) Then
            Dim Modelo As String = Oper_Diversas.AddPath(My.Application.Info.DirectoryPath, "Receitas.MDB")
            If System.IO.File.Exists(Modelo) Then
                File.Copy(Modelo, Arquivo)
            End If
        End If
    End Sub

    ' Substitui os macros inseridas no String de conexão.
    Private Sub SubstituiMacros(ByVal usuario As String, ByRef senha As String,
                             ByVal servidor As String, ByVal provedor As String,
                             ByRef bancodados As String, ByVal pastabanco As String,
                             ByRef stringconexao As String)

        ' Se a senha foir uma palavra chave faz a associação.
        If senha.Length = 0 OrElse senha.Equals("admin") OrElse senha.Equals("access") Then senha = "<SENHA_PADRAO_BANCO>"

        ' Adiciona o Path foir apenas o banco de dados for informado.
        If Not bancodados.Contains(":\") And Not bancodados.Contains("\\") Then
            bancodados = Oper_Diversas.AddPath(pastabanco, bancodados)
        End If

        ' Substitui os Macros.
        stringconexao = stringconexao.ToLower
        ' The "@senha" macro selects the Portuguese macro set. Any other template is filled
        ' through the English macros.
        If stringconexao.Contains("@senha") Then
            stringconexao = stringconexao.Replace("@provedor", provedor)
            stringconexao = stringconexao.Replace("@bancodados", bancodados)
            stringconexao = stringconexao.Replace("@senha", senha)
            stringconexao = stringconexao.Replace("@usuario", usuario)
            stringconexao = stringconexao.Replace("@servidor", servidor)
        Else
            stringconexao = stringconexao.Replace("@provider", provedor)
            stringconexao = stringconexao.Replace("@database", bancodados)
            stringconexao = stringconexao.Replace("@pwd", senha)
            stringconexao = stringconexao.Replace("@user", usuario)
            stringconexao = stringconexao.Replace("@server", servidor)
        End If

        ' Later connections read these globals, not the String_Conexao property.
        m_Inicial.gsStringConexao = stringconexao
        m_Inicial.gsPastaBancoDados = pastabanco
    End Sub

    ' Recria o Banco de dados e a tabela ADM_BDADOS.
    ' VERSÃO 0 = Nova instalação ... Cria estrutura com base em uma cópia do banco matriz.
    ' DEVE SER CHAMADA SOMENTE DIRETAMENTE DO MENU OU CONEXÃO COM BANCO DE DADOS.
    Public Function ImplantaBancoDados(ByVal PathBanco As String, ByVal NomeBanco As String, Optional ByVal Origem As Integer = 0) As Integer
        Cursor.Current = Cursors.WaitCursor ' Cursor como ampulheta

        Dim resultado As Integer = DB_NAO_IMPLANTADO
        Dim cult As String = Cultura.GetTwoLetterCurrentUICulture

        ' "pt" and "es" keep their code. "en" asks the user and may fall back to "pt". Any other
        ' culture uses "en". For example, "es" gives template name "db_matrizcmd-es.mdb".
        Select Case cult
            Case "pt"
            Case "es"
            Case "en"
                Dim wstr = "Click [Yes] to deploy the English language database. Click [No] to deploy in Portuguese." & vbNewLine & vbNewLine
                wstr &= "Clique [Sim] para implantar o banco de dados no idioma Inglês. Clique [Não] para implantar em Português."
                If MessageBox.Show(wstr, "Language Database", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    cult = "pt"
                End If
            Case Else
                cult = "en"
        End Select

        ' Dados para conexão.
        Dim BancoMatrizNome As String = String.Format("db_matrizcmd-{0}.mdb", cult)

        Dim caminho_copia As String = NomeBanco
        Dim flag_casopadrao As Boolean = False

        Try
            ' Garante que a pasta pai exista.
            If Not Directory.Exists(PathBanco) Then
                Try : Directory.CreateDirectory(PathBanco)
                Catch ex As Exception
                    MessageBox.Show(ex.Message & vbNewLine & vbLf & My.Resources.C05_MSG_NAO_POSSIVEL_CRIAR_PASTA)
                    ' Return Nothing from an Integer function gives 0, the same value as
                    ' DB_NAO_IMPLANTADO, so the caller treats it as a failed deploy.
                    Return Nothing
                End Try
            End If

            ' Concatena o nome da nova pasta e o novo banco de dados.
            caminho_copia = Oper_Diversas.AddPath(PathBanco, NomeBanco)
            ' An existing database is never overwritten. The run still rewrites the config and
            ' reports DB_JA_EXISTE.
            flag_casopadrao = File.Exists(caminho_copia)

            ' Localiza o banco de dados modelo.
            Dim BancoMatriz_Copie As String = Oper_Diversas.AddPath(My.Application.Info.DirectoryPath, BancoMatrizNome)
            ' The template is looked for first next to the executable, then in the target database
            ' folder.
            If Not File.Exists(BancoMatriz_Copie) Then BancoMatriz_Copie = Oper_Diversas.AddPath(PathBanco, BancoMatrizNome)

            ' Dados para conexão.
            Dim BancoMatriz_Usuario As String = "admin"
            Dim BancoMatriz_senha As String = "admin"
            Dim BancoMatriz_servidor As String = "localhost"
            Dim BancoMatriz_provedor As String = "Microsoft.Jet.OLEDB.4.0"
            Dim BancoMatriz_stringconexao As String = ""

            ' Failing only matters when there is neither an existing database nor a template to
            ' copy.
            If Not flag_casopadrao AndAlso Not File.Exists(BancoMatriz_Copie) Then
                MessageBox.Show(My.Resources.C05_MSG_BANCO_MATRIZ_NAO_ENCONTRADO.Trim & vbNewLine & BancoMatriz_Copie.ToString, My.Resources.C05_TIT_BANCO_MATRIZ, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return DB_NAO_IMPLANTADO
            End If
            If Not flag_casopadrao Then
                File.Copy(BancoMatriz_Copie, caminho_copia, False)
            End If

            BancoMatriz_stringconexao = "Provider=@provider;Data Source=@database;Jet OLEDB:Database Password=@pwd;"

            ' ========= VERIFICA SE ARQUIVO DE CONFIGURAÇÃO ESTA EST DISPON. IMPL.
            '----------------------------------------------------------------------------
            '(somente deve entrar aqui quando chamado pela rotina de menu)
            If Not Directory.Exists(m_Inicial.gsPastaTrabalho) Then
                Try
                    Directory.CreateDirectory(m_Inicial.gsPastaTrabalho)
                    ' The image subfolders are created only when the work folder itself was
                    ' missing. Creation errors are ignored.
                    Directory.CreateDirectory(m_Inicial.gsPastaTrabalho & "\imgCmd")
                    Directory.CreateDirectory(m_Inicial.gsPastaTrabalho & "\imgGarc")
                    Directory.CreateDirectory(m_Inicial.gsPastaTrabalho & "\imgProd")
                Catch ex As Exception
                    ' Cria as pastas das imagens.            
                End Try
            End If

            ' Somente no ato da instalação cria o arquivo de configs.
            If (Origem = 0) Then    ' Cria a estrutura de conexão com base em uma cópia do dp modelo.
                ' Origem = 0 is the installation path. It writes the config, images and default
                ' connection data, and marks the database as installed.
                CopiaArqAppConf(m_Inicial.gsPastaTrabalho, False)
                CopiaArquivosImagem(m_Inicial.gsPastaTrabalho)
                ' Salva os dados padrões de conexão no arquivo de configuração.
                DadosConexaoApp(BancoMatriz_Usuario, BancoMatriz_senha, BancoMatriz_servidor, BancoMatriz_provedor,
                                  NomeBanco, PathBanco, BancoMatriz_stringconexao, PathBanco & "\Pedidos", 1)

                ' Atualiza o registro de controle do banco indicando que foi implantado.
                AppConfigTrab.SalvaAppConfig("appSettings", "nova_inst", "0", False, "")
                AppConfigTrab.SalvaAppConfig("DataBase", "instalado", "1", True, "")
            End If

            ' Salva o número de série.
            DadosComputador.SalvaIdComputador(m_Inicial.gidComputador)

            ' Fim da rotina... Retorna o cursor.
            Cursor.Current = Cursors.Default
            Dim Men_Result As String = String.Empty

            If flag_casopadrao Then
                Men_Result = String.Format(My.Resources.C05_MSG_DB_JA_IMPLANTADO, vbNewLine & vbNewLine)
                resultado = DB_JA_EXISTE
            Else
                Men_Result = String.Format(My.Resources.C05_MSG_DB_IMPLANTADO, vbNewLine & vbNewLine)
                ' Registry entries are written only for a freshly copied database.
                RegistroWindowsSave("DataBase", "Comanda", PathBanco.Trim)
                resultado = DB_IMPLANTADO
            End If

            ' Envia mensagem de confirmação para o usuário.
            MessageBox.Show(Men_Result, My.Resources.C05_TIT_IMPLANTA_BANCO_DADOS)

        Catch ex As Exception
            Cursor.Current = Cursors.Default

            MessageBox.Show(ex.Message, "DadosConexao.ImplantaBancoDados 2")
            ' Any unexpected error is reported and counted as not deployed. The caller then closes
            ' the app.
            resultado = DB_NAO_IMPLANTADO
        End Try
        Return resultado
    End Function

    ' Faz a copia do arquivo Comanda.exe1.config para a pasta de Trabalho.
    Public Sub CopiaArqAppConf(PastaTrabalho As String, Optional Sobrescrever As Boolean = False)
        Try
            Dim address As String = Oper_Diversas.AddPath(My.Application.Info.DirectoryPath, "Comanda.exe1.config")
            Dim ArquivoDestino As String = Oper_Diversas.AddPath(PastaTrabalho, "Comanda.exe1.config")

            ' Localiza e copia o arquivo de 
            If System.IO.File.Exists(address) Then
                ' An existing work copy is replaced only when Sobrescrever is True.
                If (Sobrescrever OrElse Not System.IO.File.Exists(ArquivoDestino)) Then
                    If Not Directory.Exists(m_Inicial.gsPastaTrabalho) Then
                        Try : Directory.CreateDirectory(m_Inicial.gsPastaTrabalho)
                        Catch ex As Exception
                            ' Cria a Pasta de trabalho.
                        End Try
                    End If

                    System.IO.File.Copy(address, ArquivoDestino, Sobrescrever)
                    ' Runs only after a copy was actually made.
                    TransfDadosExeToExe1(ArquivoDestino)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DadosConexao.CopiaArqAppConf")
        End Try
    End Sub

    ' Atualiza os dados de conexão e implantação do App.Config.
    Private Sub TransfDadosExeToExe1(ArquivoDestino As String)
        Try
            ' Atualiza o arquivo Comanda.exe1.config com dados de conecção e impl...
            Dim arq As String = System.Reflection.Assembly.GetExecutingAssembly().Location & ".config"
            ' CopiaRegistrosAppConfig is called only when both the executable's config and the
            ' work copy exist.
            If System.IO.File.Exists(arq) Then
                If System.IO.File.Exists(ArquivoDestino) Then
                    Dim reg As New RegistroAplicativo
                    reg.CopiaRegistrosAppConfig(True)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DadosConexao.TransfDadosExeToExe1")
        End Try
    End Sub

    ' Copia arquivos de imagens para a pasta de Trabalho.
    Private Sub CopiaArquivosImagem(PastaTrabalho As String)
        CopiaPastaImagens(PastaTrabalho, "imgCmd")
        CopiaPastaImagens(PastaTrabalho, "imgProd")
        CopiaPastaImagens(PastaTrabalho, "imgGarc")
    End Sub

    Private Sub CopiaPastaImagens(ByVal PastaTrabalho As String, ByVal SubPasta As String)
        Dim Origem, ArquivoDestino As String

        Try
            Origem = Oper_Diversas.AddPath(My.Application.Info.DirectoryPath, SubPasta)
            ArquivoDestino = Oper_Diversas.AddPath(PastaTrabalho, SubPasta)
            If System.IO.Directory.Exists(Origem) Then

                If Not System.IO.Directory.Exists(ArquivoDestino) Then
                    ' A missing destination receives the whole folder, subfolders included.
                    My.Computer.FileSystem.CopyDirectory(Origem, ArquivoDestino, False)
                Else
                    ' Faz un a muda de arquivo com nome diferente não sobrescrevido os de mesmo nome.
                    Dim arquivos() As String = System.IO.Directory.GetFiles(Origem)
                    ' An existing destination gets only the top-level files it lacks. Files with
                    ' the same name are kept, and one failed copy does not stop the rest.
                    For i As Integer = 0 To arquivos.Length - 1
                        ' The destination path swaps the source folder prefix. For example,
                        ' "C:\App\imgProd\a.png" becomes "C:\Trab\imgProd\a.png".
                        Try
                            ' Faz uma cópia do arquivo sem sobrescever.
                            System.IO.File.Copy(arquivos(i), arquivos(i).Replace(Origem, ArquivoDestino), False)
                        Catch ex As Exception
                            ' Não insere se existir.
                        End Try
                    Next
                End If
            End If

        Catch ex As Exception
            ' Cria as Pastas de imagens e as copia.  
        End Try
    End Sub

    ''' <summary>
    ''' Same copy rules as CopiaPastaImagens.
    ''' </summary>
    Private Sub CopiaNovosArquivos(ByVal PastaTrabalho As String, ByVal SubPasta As String)
        Dim Origem, ArquivoDestino As String

        Try
            Origem = Oper_Diversas.AddPath(My.Application.Info.DirectoryPath, SubPasta)
            ArquivoDestino = Oper_Diversas.AddPath(PastaTrabalho, SubPasta)
            If System.IO.Directory.Exists(Origem) Then

                If Not System.IO.Directory.Exists(ArquivoDestino) Then
                    My.Computer.FileSystem.CopyDirectory(Origem, ArquivoDestino, False)
                Else
                    ' Faz un a muda de arquivo com nome diferente não sobrescrevido os de mesmo nome.
                    Dim arquivos() As String = System.IO.Directory.GetFiles(Origem)
                    For i As Integer = 0 To arquivos.Length - 1
                        Try
                            ' Faz uma cópia do arquivo sem sobrescever.
                            System.IO.File.Copy(arquivos(i), arquivos(i).Replace(Origem, ArquivoDestino), False)
                        Catch ex As Exception
                            ' Não insere se existir.
                        End Try
                    Next
                End If
            End If

        Catch ex As Exception
            ' Cria as Pastas de imagens e as copia.  
        End Try
    End Sub

    ' Configura os dados de Conexão com o banco de dados na sessão Database, no arquivo 'comanda.exe1.config' .
    Public Sub DadosConexaoApp(ByRef sUsuario As String, ByRef sSenha As String, ByRef sServidor As String, ByRef sProvedor As String,
                               ByRef sBancoDados As String, ByRef sPathBanco As String, ByRef sStringConexao As String,
                               ByRef sPathPedidos As String, Optional opcao As Integer = 0)
        ' opcao = 0 bancodados = lê , 1 = salva.
        Const Subkey As String = "DataBase"
        Dim enc As New Encryptação

        ' Inicializa com valores padrão.
        If opcao = 0 Then   ' Lê os dados do DataBase.
            sUsuario = AppConfigTrab.LerAppConfig(Subkey, "user", "admin", True, "").ToString.Trim
            sServidor = AppConfigTrab.LerAppConfig(Subkey, "servidor", "localhost", True, "").ToString.Trim
            sProvedor = AppConfigTrab.LerAppConfig(Subkey, "provedor", "Microsoft.Jet.OLEDB.4.0", True, "").ToString.Trim
            sBancoDados = AppConfigTrab.LerAppConfig(Subkey, "bancodados", "DB_Comanda.MDB", True, "").ToString.Trim
            sPathBanco = AppConfigTrab.LerAppConfig(Subkey, "pastabanco", m_Inicial.gsPastaTrabalho, True, "").ToString.Trim
            ' The caller's incoming value is the default when 'pastapedidos' is absent.
            sPathPedidos = AppConfigTrab.LerAppConfig(Subkey, "pastapedidos", sPathPedidos, True, "").ToString.Trim

            Dim strWrk = "Provider=@provider;Data Source=@database;Jet OLEDB:Database Password=@pwd;"
            sStringConexao = AppConfigTrab.LerAppConfig(Subkey, "string_conexao", strWrk, True, "").ToString.Trim()
            ' Portuguese macros are renamed to the English ones, so SubstituiMacros normally takes
            ' its English branch.
            sStringConexao = TrocaMacros(sStringConexao)

            ' Recupera a senha codificada.
            sSenha = enc.DesEncrypta(AppConfigTrab.LerAppConfig(Subkey, "senha", "", True, ""), "<CHAVE_CRIPTOGRAFIA>")
        Else ' Salva os dados padrão de conexão no arquivo de configuração.
            AppConfigTrab.SalvaAppConfig(Subkey, "user", sUsuario.Trim, True, "")            ' Salcva as informações do usuário.
            AppConfigTrab.SalvaAppConfig(Subkey, "servidor", sServidor.Trim, True, "")
            AppConfigTrab.SalvaAppConfig(Subkey, "provedor", sProvedor.Trim, True, "")
            AppConfigTrab.SalvaAppConfig(Subkey, "bancodados", sBancoDados.Trim, True, "")      ' Localiza o banco de dados.
            AppConfigTrab.SalvaAppConfig(Subkey, "pastabanco", sPathBanco.Trim, True, "")   ' Localiza o banco de dados.
            AppConfigTrab.SalvaAppConfig(Subkey, "pastapedidos", sPathPedidos.Trim, True, "")      ' Local dos Pedidos.
            AppConfigTrab.SalvaAppConfig(Subkey, "string_conexao", sStringConexao.Trim, True, "") ' String de conexão.

            ' Codifica a senha antes de salvar.
            Dim senha As String = enc.Encrypta(sSenha, "<CHAVE_CRIPTOGRAFIA>")
            AppConfigTrab.SalvaAppConfig(Subkey, "senha", senha, True, "")
        End If
    End Sub

    ' Torca as macros @usuario por @user, etc ...
    Private Function TrocaMacros(strcnx As String) As String
        On Error Resume Next
        ' Replace is case-sensitive, so only lowercase Portuguese macros are renamed here.
        strcnx = strcnx.Replace("@provedor", "@provider")
        strcnx = strcnx.Replace("@bancodados", "@database")
        strcnx = strcnx.Replace("@senha", "@pwd")

        strcnx = strcnx.Replace("@servidor", "@server")
        strcnx = strcnx.Replace("@usuario", "@user")
        Return strcnx
    End Function

    ' Grava os Valores na estrutura SOFTWARE\BRADAFEN Aplicativos\Interface Comanda da base registro de usuário atual.
    Private Sub RegistroWindowsSave(ByVal sSubKey As String, ByVal sKey As String, ByVal sValue As String)
        On Error Resume Next
        sSubKey = "SOFTWARE\BRADAFEN Aplicativos\Interface Comanda\" & sSubKey
        ' CreateSubKey opens the key under HKEY_CURRENT_USER, or creates it if it does not exist.
        Dim chave As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(sSubKey)
        chave.SetValue(sKey, sValue)

        sKey = "Pedidos"
        Dim pedpath As String = chave.GetValue(sKey, String.Empty).ToString.Trim
        ' The orders path and the socket IP and port are written only when no "Pedidos" value
        ' exists yet, so existing settings are kept.
        If pedpath.Equals(String.Empty) Then
            sValue = Oper_Diversas.AddPath(sValue, "Pedidos") ' Define um valor para a Chave
            chave.SetValue(sKey, sValue)

            ' Ajusta o local de aramazemaneto do IP do servidor Pedidos/Monitos.
            sSubKey = "SOFTWARE\BRADAFEN Aplicativos\Interface Comanda\DadosSocket"
            chave.Close()
            chave = My.Computer.Registry.CurrentUser.CreateSubKey(sSubKey)
            ' Stores the local IPv4 address reported by IP_e_Host.
            sKey = "IP" : sValue = IP_e_Host.GetIPv4Address
            chave.SetValue(sKey, sValue)
            sKey = "Porta" : sValue = "6881"
            chave.SetValue(sKey, sValue)
        End If
        chave.Close()
    End Sub

End Class
