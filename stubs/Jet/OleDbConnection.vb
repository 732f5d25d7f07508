' Stand-in for the Jet OLE DB provider (System.Data.OleDb) used off Windows, where Mono's OleDb is not
' implemented. The .mdb files named by the connection strings are SQLite files (built from src/Database);
' the work goes to SQLite through Mono.Data.Sqlite. Only the members the program uses are here.
Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Private _connStr As String = ""
        Private _arquivo As String = ""
        Friend Sqlite As SqliteConnection
        Private _colunas As Dictionary(Of String, String)

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connStr
            End Get
            Set(ByVal value As String)
                ' Any string is accepted, even while the connection is open. OleDbConnection
                ' instead throws ArgumentException for a malformed string and
                ' InvalidOperationException for a change made while open.
                _connStr = If(value, "")
                _arquivo = ""
                ' Only "Data Source" matters: Provider and the Jet password are ignored (no codec here).
                For Each parte As String In _connStr.Split(";"c)
                    Dim i As Integer = parte.IndexOf("="c)
                    If i > 0 AndAlso parte.Substring(0, i).Trim.Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                        _arquivo = parte.Substring(i + 1).Trim.Trim(""""c)
                    End If
                Next
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return _arquivo
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' This fixed value is returned even when the connection is closed. OleDbConnection
                ' instead reports the provider's version and throws InvalidOperationException on a
                ' closed connection.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Overrides Sub Open()
            If Sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            ' Mono's SqliteConnection would create a missing file: Jet fails instead, and the callers rely on it.
            Dim caminho As String = ResolveCaminho(_arquivo)
            If _arquivo = "" OrElse Not File.Exists(caminho) Then
                Throw New InvalidOperationException(String.Format("Could not find file '{0}'.", _arquivo))
            End If
            Dim cab(15) As Byte
            Dim lidos As Integer
            Using fs As New FileStream(caminho, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                lidos = fs.Read(cab, 0, 16)
            End Using
            If lidos > 0 AndAlso Global.System.Text.Encoding.ASCII.GetString(cab, 0, lidos) <> "SQLite format 3" & ChrW(0) Then
                Throw New InvalidOperationException(String.Format("Unrecognized database format '{0}'.", _arquivo))
            End If
            JetSql.RegistraFuncoes()
            Dim cn As New SqliteConnection("Data Source=" & caminho)
            cn.Open()
            Using cmd As SqliteCommand = cn.CreateCommand()
                cmd.CommandText = "PRAGMA busy_timeout = 5000"
                cmd.ExecuteNonQuery()
            End Using
            Sqlite = cn
            _colunas = Nothing
        End Sub

        Public Overrides Sub Close()
            If Sqlite IsNot Nothing Then
                Sqlite.Dispose()
                Sqlite = Nothing
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' Transactions are refused with NotSupportedException. OleDbConnection's
            ' BeginTransaction instead starts one through the provider.
            Throw New NotSupportedException()
        End Function

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        ''' <summary>Declared type of a column name in any table of the file (for the types of SUM/MIN/MAX columns).</summary>
        Friend Function TipoColuna(ByVal coluna As String) As String
            If _colunas Is Nothing Then
                _colunas = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Using cmd As SqliteCommand = Sqlite.CreateCommand()
                    cmd.CommandText = "SELECT p.name, p.type FROM sqlite_master AS m, pragma_table_info(m.name) AS p WHERE m.type = 'table'"
                    Using r As SqliteDataReader = cmd.ExecuteReader()
                        While r.Read()
                            If Not _colunas.ContainsKey(r.GetString(0)) Then _colunas(r.GetString(0)) = r.GetString(1)
                        End While
                    End Using
                End Using
            End If
            Dim tipo As String = Nothing
            _colunas.TryGetValue(coluna, tipo)
            Return tipo
        End Function

        Friend Sub EsqueceColunas()
            _colunas = Nothing
        End Sub

        ''' <summary>
        ''' Windows-style path to a real one: "\" becomes "/", a drive letter is dropped, and each component
        ''' is matched case-insensitively, as the program lower-cases the whole connection string.
        ''' </summary>
        Friend Shared Function ResolveCaminho(ByVal caminho As String) As String
            caminho = caminho.Replace("\"c, "/"c)
            If caminho.Length >= 2 AndAlso caminho(1) = ":"c Then caminho = caminho.Substring(2)
            Dim atual As String = If(caminho.StartsWith("/"), "/", Directory.GetCurrentDirectory())
            For Each parte As String In caminho.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim proximo As String = Path.Combine(atual, parte)
                If Not File.Exists(proximo) AndAlso Not Directory.Exists(proximo) AndAlso Directory.Exists(atual) Then
                    For Each item As String In Directory.GetFileSystemEntries(atual)
                        If String.Equals(Path.GetFileName(item), parte, StringComparison.OrdinalIgnoreCase) Then
                            proximo = item
                            Exit For
                        End If
                    Next
                End If
                atual = proximo
            Next
            Return atual
        End Function

    End Class

End Namespace
