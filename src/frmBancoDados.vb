Public Class frmBancoDados

    ''' <summary>
    ''' Sent with the form's fields and password to DadosConexaoApp on both load and save; no
    ''' control on the form edits it.
    ''' </summary>
    Private Usuario As String = "admin"
    Private Servidor As String = "localhost"
    ''' <summary>
    ''' Created on Load and set to Nothing on FormClosed, so the button handlers that use it rely on
    ''' Load having run first.
    ''' </summary>
    Private dadosCnx As DadosConexao

    Private Const kSubKey As String = "SOFTWARE\BRADAFEN Aplicativos\Interface Comanda\DataBase"
    Private Const OUTRA_VEZ As Integer = 1   'Tag

#Region " Form Eventos "

    Private Sub frmBancoDados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.DataBase_ico

        ' Returns a maximized window to normal before CentraFormulario runs, so centering acts on
        ' a normal-sized window.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        'CENTRAR FORM
        Call CentraFormulario(Me, MDIParent1)

        'LEITURA DO REGISTRO DO WINDOWS
        Me.PastaBancoPedidos.Text = Me.LerRegistroWindows("Pedidos", Me.PastaBancoPedidos.Text.Trim)

        'LEITURA DO BANCO DE DADOS
        Me.dadosCnx = New DadosConexao()
        With Me.dadosCnx
            ' Runs after the registry read, so the stored orders folder is what gets passed; Load
            ' passes 0 as the last argument, while Save passes 1 after validation.
            Call .DadosConexaoApp(Me.Usuario, Me.Senha.Text, Me.Servidor, Me.Provedor.Text, Me.BancoDados.Text, Me.PastaBancoComanda.Text, Me.StringConexao.Text, Me.PastaBancoPedidos.Text, 0)
        End With

    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Call Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Dados_Conexao)
    End Sub

    Private Sub frmBancoDados_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.dadosCnx = Nothing
    End Sub

#End Region

#Region " Eventos dos Botões "

    Private Sub Ajuda_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ajuda_Button.Click
        Call Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Dados_Conexao)
    End Sub

    ''' <summary>
    ''' Validates and tests the connection, passes the data with mode 1, and writes both folders to
    ''' the registry. If the user answers Yes, it saves settings, reconnects, and reloads the
    ''' parameter and taxpayer data.
    ''' </summary>
    Private Sub Salvar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salvar_Button.Click
        If Not DadosOk() Then
            Exit Sub
        End If
        With Me.dadosCnx
            Call .DadosConexaoApp(Me.Usuario, Me.Senha.Text, Me.Servidor, Me.Provedor.Text, Me.BancoDados.Text, Me.PastaBancoComanda.Text, Me.StringConexao.Text, Me.PastaBancoPedidos.Text, 1)
        End With
        Call Me.SalvaRegistroWindows("Comanda", Me.PastaBancoComanda.Text.Trim)
        Call Me.SalvaRegistroWindows("Pedidos", Me.PastaBancoPedidos.Text.Trim)
        ' Settings are saved before DadosConexao reconnects, so they are stored even if the reload
        ' that follows fails.
        If MessageBox.Show(String.Format(My.Resources.F07_MSG_DADOS_SALVO, vbCrLf), My.Resources.F07_TIT_DADOS_SALVO, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            'SALVA PARÂMETROS POR GARANTIA
            Call MDIParent1.SalvaConfigurações()
            'CONECTA COM O NOVO BANCO DE DADOS
            Call Me.dadosCnx.DadosConexao()
            'CARREGA OS DADOS DA EMPRESA
            Call MDIParent1.LerDadosParametros(0)
            Call MDIParent1.LerDadosContribuinte()
            Me.Cancelar_Button.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, focusing the offending box; only input
    ''' that passes all three reaches the real connection test, and its result is returned.
    ''' </summary>
    Private Function DadosOk() As Boolean

        Dim bRet As Boolean = False
        Dim sTITULO As String = My.Resources.ALL_TIT_DADO_INVALIDO

        'VERIFICA O NOME DO BANCO
        If Me.BancoDados.Text.Contains(":\") OrElse Me.BancoDados.Text.Contains("\\") Then
            ' The database name must be a bare file name, because TesteConexao joins it to the
            ' folder unless it already holds a drive (":\") or a network ("\\") path.
            MessageBox.Show(My.Resources.F07_MSG_NOME_DB_ERRO, sTITULO)
            Me.BancoDados.Focus()
        ElseIf Me.StringConexao.Text.Trim.Length = 0 Then
            MessageBox.Show(My.Resources.F07_MSG_STRCNX_ERRO_1, sTITULO)
            Me.StringConexao.Focus()
        ElseIf Me.Senha.Text.Trim.Length > 0 AndAlso Me.StringConexao.Text.Contains(Me.Senha.Text) Then
            MessageBox.Show(My.Resources.F07_MSG_STRCNX_ERRO_2, sTITULO)
            Me.StringConexao.Focus()
        Else
            ' Passing the Text property ByRef makes VB copy the normalised text back into the box
            ' before the test reads it.
            Call Me.ConverteMacroToLower(Me.StringConexao.Text)
            ' False suppresses the success message box, but a failure still shows its error.
            bRet = Me.TesteConexao(False, Me.BancoDados.Text.Trim)
        End If

        Return bRet

    End Function

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        Me.Close()
    End Sub

    Private Sub MostraSenha_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MostraSenha_Button.Click
        With Me.Senha
            If .UseSystemPasswordChar Then
                .UseSystemPasswordChar = False
            Else
                .UseSystemPasswordChar = True
            End If
        End With
    End Sub

    Private Function LerRegistroWindows(ByVal sKey As String, ByVal sValueDefault As String) As String

        ' With On Error Resume Next, any registry failure is swallowed; if it happens before the
        ' assignment, the function returns Nothing instead of the default.
        On Error Resume Next

        Dim sSubKey As String
        Dim Dk As Microsoft.Win32.RegistryKey

        ' Each setting gets its own subkey, and the value inside has the same name, e.g. subkey
        ' "...\DataBase\Pedidos" holding value "Pedidos".
        sSubKey = kSubKey & "\" & sKey
        ' CreateSubKey opens the key, or creates it when missing, so a first run reads the default
        ' instead of failing.
        Dk = My.Computer.Registry.CurrentUser.CreateSubKey(sSubKey)
        LerRegistroWindows = Dk.GetValue(sKey, sValueDefault).ToString.Trim
        Dk.Close()

    End Function

    Private Sub SalvaRegistroWindows(ByVal sKey As String, ByVal sValue As String)

        On Error Resume Next

        Dim sSubKey As String
        Dim Dk As Microsoft.Win32.RegistryKey

        sSubKey = kSubKey & "\" & sKey
        Dk = My.Computer.Registry.CurrentUser.CreateSubKey(sSubKey)
        ' Errors here are ignored silently as well, so a failed save gives the user no warning.
        Call Dk.SetValue(sKey, sValue)
        Dk.Close()

    End Sub

    Private Sub GeraScript_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeraScript_Button.Click

        ' Fills in a template only when the connection string box is empty, so a string the user
        ' typed is never overwritten. The result is "Provider=@provider;Jet OLEDB:Database
        ' Password=@pwd;Data Source=@database;".
        If Me.StringConexao.Text.Trim.Length = 0 Then

            Me.Provedor.Text = "Microsoft.Jet.OLEDB.4.0"
            Me.Senha.Text = "admin"
            Me.BancoDados.Text = "DB_Comanda.MDB"
            Me.PastaBancoComanda.Text = Oper_Diversas.AddPath(Ambiente.PastaArquivoProgramas(), "C:\Arquivos de Programas BRADAFEN\Comanda")

            If Me.Provedor.Text.Trim.Length > 0 Then
                Me.StringConexao.Text &= "Provider=@provider;"
            End If
            Me.StringConexao.Text &= "Jet OLEDB:Database Password=@pwd;"
            If Me.BancoDados.Text.Trim.Length > 0 Then
                Me.StringConexao.Text &= "Data Source=@database;"
            End If

        Else

            MessageBox.Show(My.Resources.F07_MSG_LIMPARCAIXA, My.Resources.F07_TIT_LIMPARCAIXA)

        End If

    End Sub

    Private Sub ImplantaBanco_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImplantaBanco_Button.Click

        Dim sPasta As String = Me.PastaBancoComanda.Text.Trim
        Dim sDB As String = Me.BancoDados.Text.Trim

        ' Needs both a folder and a bare file name; a name with ":\" or "\\" is rejected, matching
        ' the rule in DadosOk.
        If sPasta.Length > 0 AndAlso sDB.Length > 0 Then

            'CARGA DO SCRIPT (COMO VERSÃO 2.00.00)
            If Not sDB.Contains(":\") AndAlso Not sDB.Contains("\\") Then

                'GRAVA
                Call Me.dadosCnx.ImplantaBancoDados(sPasta, sDB, 1)

            Else

                MessageBox.Show(My.Resources.F07_MSG_NOME_DB_INVALIDO, My.Resources.F07_TIT_NOME_DB_INVALIDO)

            End If

        Else

            MessageBox.Show(My.Resources.F07_MSG_DADOS_INVALIDOS, My.Resources.F07_TIT_DADOS_INVALIDOS)

        End If

    End Sub

    Private Sub TesteConexao_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TesteConexao_Button.Click
        Dim sDummy As String = ""
        Call Me.TesteConexao(True, sDummy)
    End Sub

    ''' <summary>
    ''' Fills in the macros on a copy of the connection string and opens an OleDb connection. Any
    ''' exception is shown to the user and leaves the result False, whatever bmensagem says.
    ''' BcoDados receives the resolved database path.
    ''' </summary>
    Private Function TesteConexao(Optional ByVal bmensagem As Boolean = True, Optional ByRef BcoDados As String = "") As Boolean

        Dim bRet As Boolean = False
        Try

            Dim conString As String
            Dim cn As System.Data.OleDb.OleDbConnection
            Try

                Call Me.ConverteMacroToLower(Me.StringConexao.Text)
                conString = Me.StringConexao.Text.Trim
                ' Because BcoDados is ByRef, the caller's variable ends up holding the full path,
                ' which is also used in the failure message.
                BcoDados = Me.BancoDados.Text.Trim
                If Not BcoDados.Contains(":\") AndAlso Not BcoDados.Contains("\\") Then
                    BcoDados = Oper_Diversas.AddPath(Me.PastaBancoComanda.Text.Trim, BcoDados)
                End If

                '*************************************************************************************
                '* Monta String Conexão
                '*************************************************************************************
                If Me.Senha.Text.Trim.ToLower.Equals("admin") OrElse Me.Senha.Text.Trim.Equals(String.Empty) Then
                    ' An empty password, or "admin" in any letter case, is replaced by the fixed
                    ' value on this line; any other password is used as typed.
                    conString = conString.Replace("@pwd", "<DATABASE_PASSWORD>")
                Else
                    conString = conString.Replace("@pwd", Me.Senha.Text.Trim)
                End If
                conString = conString.Replace("@provider", Me.Provedor.Text.Trim)
                ' Substitution works only on lowercase macros, which is why ConverteMacroToLower
                ' runs first.
                conString = conString.Replace("@database", BcoDados)

                '*************************************************************************************
                '* Testa Conexão usando OLEDB.
                '*************************************************************************************
                cn = New System.Data.OleDb.OleDbConnection(conString)
                cn.Open()
                ' The connection is closed right after a successful open, because this only tests
                ' reachability.
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                    If bmensagem Then
                        Call MessageBox.Show(My.Resources.F07_MSG_SUCESSO_CONEXAO, My.Resources.F07_TIT_CONEXAO, MessageBoxButtons.OK)
                    End If
                    bRet = True
                Else
                    'ESTE ERRO POSSIVELMENTE JÁ ESTÁ SENDO TRATADO NO ABRE CONEXÃO DO ÁCESSO A DADOS
                    Throw New Exception(My.Resources.F07_MSG_FALHA_CONEXAO & BcoDados)
                End If

            Catch ex As Exception
                ' The error shows whatever message the exception carries, so provider errors reach
                ' the user unchanged.
                Call MessageBox.Show(ex.Message, My.Resources.F07_TIT_FALHA_CONEXAO)
            End Try

        Finally

        End Try

        Return bRet

    End Function

    Private Sub ConverteMacroToLower(ByRef Texto As String)

        Dim pos As Integer
        Dim macros() As String

        ' Listed case variants are rewritten to lowercase, e.g. "Password=@PWD" becomes
        ' "Password=@pwd"; a variant not in the list, such as "@Pwd" typed as "@pWd", stays as it
        ' is.
        macros = New String() {"@Pwd", "@User", "@Provider", "@DataBase", "@Bancodados", "@PWD", "@USER", "@PROVIDER", "@DATABASE"}
        For pos = 0 To macros.Length - 1
            If Texto.Contains(macros(pos)) Then
                Texto = Texto.Replace(macros(pos), macros(pos).ToLower)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Uses a file dialog so the user can pick the database file itself, then keeps only its
    ''' folder.
    ''' </summary>
    Private Sub SelecionaPasta1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelecionaPasta1.Click

        ' Errors from the dialog or the path trimming are ignored, leaving the box with whatever
        ' value it had reached.
        On Error Resume Next

        Dim dlg As New OpenFileDialog
        Dim Pos As Integer

        With dlg
            .Title = My.Resources.F07_TIT_SELECIONE_PASTA
            .InitialDirectory = "C:\Arquivos de Programas BRADAFEN\Comanda"
            .Filter = "Backup files (*.mdb)|*.mdb|All files (*.*)|*.*"
            .FileName = ""
            .ShowReadOnly = False
            ' CheckFileExists is off, so a folder can be chosen by typing a file name that does
            ' not exist yet.
            .CheckFileExists = False
            .CheckPathExists = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.PastaBancoComanda.Text = .FileName
                If Me.PastaBancoComanda.Text.ToLower.Contains("\db_comanda.") Then
                    ' The search is on the lowercased text, but the cut is on the original, so
                    ' case is kept. Example: "C:\X\DB_Comanda.mdb" gives index 4, and Substring(0,
                    ' 4) leaves "C:\X".
                    Pos = Me.PastaBancoComanda.Text.ToLower.IndexOf("\db_comanda.")
                    ' A match at index 0 (a path that starts with the file name) leaves the text
                    ' unchanged.
                    If Pos > 0 Then
                        Me.PastaBancoComanda.Text = Me.PastaBancoComanda.Text.Substring(0, Pos)
                    End If
                End If
            End If
        End With

    End Sub

#End Region

End Class
