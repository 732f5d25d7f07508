' Stand-in for DAO (the Jet COM library DBRepair.vb uses to repair, compact and re-password a database), used
' off Windows, where the .mdb files are SQLite files (see stubs/Jet): compact is VACUUM INTO the target file,
' repair is SQLite's integrity check. Only the members DBRepair calls are here.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports Mono.Data.Sqlite

Namespace Global.DAO

    Public Enum DatabaseTypeEnum
        dbVersion30 = 32
        dbVersion40 = 64
    End Enum

    Public Class DBEngine

        ''' <summary>
        ''' DAO 3.6 (Jet 4.0), the engine the program was written for. DBRepair calls RepairDatabase only below
        ''' 3.6, where DAO still had it; from 3.6 on compacting also repairs, as VACUUM INTO does here. CSng reads
        ''' "3.6" as 3.6 (en-US) or 36 (pt-BR, where "." groups thousands): never below 3.6, as with the real DAO.
        ''' </summary>
        Public ReadOnly Property Version As String
            Get
                Return "3.6"
            End Get
        End Property

        ''' <summary>Fails (as DAO does on a damaged file) unless SQLite's integrity check says "ok".</summary>
        Public Sub RepairDatabase(ByVal Name As String)
            Using cn As OleDbConnection = Abre(Name), cmd As SqliteCommand = cn.Sqlite.CreateCommand()
                cmd.CommandText = "PRAGMA integrity_check"
                Dim r As String = CStr(cmd.ExecuteScalar())
                If r <> "ok" Then Throw Erro(3049, "Cannot open database '" & Name & "'. It may not be a database that your application recognizes, or the file may be corrupt. (" & r & ")")
            End Using
        End Sub

        ''' <summary>Writes a compacted copy of SrcName to DstName, which must not exist. Locale, version and password are not used.</summary>
        Public Sub CompactDatabase(ByVal SrcName As String, ByVal DstName As String, Optional ByVal DstLocale As Object = Nothing,
                                   Optional ByVal Options As Object = Nothing, Optional ByVal SrcLocale As Object = Nothing)
            Dim destino As String = OleDbConnection.ResolveCaminho(DstName)
            If File.Exists(destino) Then Throw Erro(3204, "Database already exists.")
            Using cn As OleDbConnection = Abre(SrcName), cmd As SqliteCommand = cn.Sqlite.CreateCommand()
                cmd.CommandText = "VACUUM INTO @destino"
                cmd.Parameters.Add(New SqliteParameter("@destino", destino))
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Function OpenDatabase(ByVal Name As String, Optional ByVal Options As Object = Nothing,
                                     Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal Connect As Object = Nothing) As Database
            Abre(Name).Dispose()
            Return New Database()
        End Function

        ''' <summary>The file opened as the Jet stand-in opens it (it must exist and be a SQLite file).</summary>
        Private Shared Function Abre(ByVal nome As String) As OleDbConnection
            If Not File.Exists(OleDbConnection.ResolveCaminho(nome)) Then Throw Erro(3024, "Could not find file '" & nome & "'.")
            Dim cn As New OleDbConnection("Data Source=" & nome)
            cn.Open()
            Return cn
        End Function

        ''' <summary>An error whose Err.Number is the DAO error number n, as DBRepair tests it.</summary>
        Private Shared Function Erro(ByVal n As Integer, ByVal mensagem As String) As Exception
            Return New COMException(mensagem, &H800A0000 Or n)
        End Function

    End Class

    Public Class Database

        ''' <summary>Nothing to do: the SQLite files have no password (the Jet password is not enforced off Windows).</summary>
        Public Sub NewPassword(ByVal bstrOld As String, ByVal bstrNew As String)
        End Sub

        Public Sub Close()
        End Sub

    End Class

End Namespace
