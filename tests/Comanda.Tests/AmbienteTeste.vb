Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A fresh working folder for a test: the program's own start path (m_Inicial.Main and
''' LerDadosConexaoDB) deploys the settings and the database template into it, as on a first start.
''' </summary>
Public Class AmbienteTeste

    Shared Sub New()
        ' Under the test host the entry assembly is the host's: My.Application.Info is pointed at
        ' Comanda.exe, as when the program runs by itself (its data files sit beside it).
        Dim campo As FieldInfo = GetType(ApplicationBase).GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).
            Single(Function(c) c.FieldType Is GetType(AssemblyInfo))
        campo.SetValue(Global.Comanda.My.MyProject.Application, New AssemblyInfo(GetType(MDIParent1).Assembly))
    End Sub

    ''' <summary>An empty data folder (XDG_DATA_HOME) and the pt-BR culture, before any start.</summary>
    Public Shared Sub PastaVazia()
        ' Windows a failed test left open would stay the program's default instances in the next test.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            f.Dispose()
        Next
        ' The user of a fresh start: a login in an earlier test changed them.
        m_Inicial.gidUsuario = 1 : m_Inicial.gidPapel = 1 : m_Inicial.gidNivel = 0
        Dim pasta As String = Path.Combine(Path.GetTempPath(), "comanda-testes", Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(pasta)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", pasta)
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("pt-BR")
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Tela.Mensagens.Clear()
    End Sub

    Public Shared Function Novo() As String
        PastaVazia()
        m_Inicial.Main()
        Tela.Responde(Sub() m_Inicial.LerDadosConexaoDB())
        Tela.Mensagens.Clear()
        Return m_Inicial.gsPastaTrabalho
    End Function

    ''' <summary>Shows the main window, as the program's start does, and logs in at its login dialog.</summary>
    Public Shared Function Entra(Optional ByVal usuario As String = "admin", Optional ByVal senha As String = "admin") As MDIParent1
        Dim janela As MDIParent1 = Global.Comanda.My.MyProject.Forms.MDIParent1
        Dim logado As Boolean = False
        Tela.Responde(Sub()
                          janela.Show()
                          Dim limite As Date = Now.AddSeconds(30)
                          Do Until logado OrElse Now > limite
                              Application.DoEvents()
                          Loop
                      End Sub,
                      Sub(f)
                          Preenche(f, usuario, senha)
                          logado = True
                      End Sub)
        Assert.True(logado)
        Application.DoEvents()
        Return janela
    End Function

    ''' <summary>Answers a login dialog (frmLogin): user, password, OK.</summary>
    Public Shared Sub Preenche(ByVal f As Form, ByVal usuario As String, ByVal senha As String)
        Tela.Controle(Of TextBox)(f, "LoginUsuario").Text = usuario
        Tela.Controle(Of TextBox)(f, "SenhaUsuario").Text = senha
        Tela.Controle(Of Button)(f, "OK").PerformClick()
    End Sub

    ''' <summary>
    ''' An open connection to the working database. Typed Object: the test assembly sees two
    ''' System.Data.OleDb (the framework's and the program's stand-in), so tests never name it.
    ''' </summary>
    Public Shared Function Conexao() As Object
        Dim cn As Object = Nothing
        Assert.True(Global.Comanda.Conexao.AbreConexaoBancoDados(cn, False, Nothing))
        Return cn
    End Function

End Class

''' <summary>The tests' own SQL on the working database, through the program's Oper_Dados.</summary>
Public Module Banco

    Public Function Sql(ByVal comando As String, ByVal ParamArray parametros() As Object) As Integer
        Dim cn As Object = AmbienteTeste.Conexao()
        Try
            Return Oper_Dados.ExecutaSQL(cn, comando, parametros)
        Finally
            cn.Close()
        End Try
    End Function

    Public Function Valor(ByVal comando As String, ByVal ParamArray parametros() As Object) As Object
        Dim cn As Object = AmbienteTeste.Conexao()
        Try
            Return Oper_Dados.GetFirstColumn(cn, comando, Nothing, parametros)
        Finally
            cn.Close()
        End Try
    End Function

End Module
