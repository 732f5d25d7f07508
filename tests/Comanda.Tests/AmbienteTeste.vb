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
