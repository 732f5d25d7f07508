' Stand-in for the Jet OLE DB provider (System.Data.OleDb) used off Windows: command and parameters.
' The Jet SQL is translated by JetSql; parameters bind by position as Jet does (JetSql.Traduz).
Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Holds only part of the .NET OleDbType members; UnsignedSmallInt, UnsignedInt, UnsignedBigInt
    ''' and Filetime, among others, are not here. The members that are here keep the .NET values.
    ''' </summary>
    Public Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Single] = 4
        [Double] = 5
        Currency = 6
        [Date] = 7
        BSTR = 8
        [Boolean] = 11
        [Variant] = 12
        [Decimal] = 14
        TinyInt = 16
        UnsignedTinyInt = 17
        BigInt = 20
        Guid = 72
        Binary = 128
        [Char] = 129
        WChar = 130
        Numeric = 131
        DBDate = 133
        DBTime = 134
        DBTimeStamp = 135
        VarChar = 200
        LongVarChar = 201
        VarWChar = 202
        LongVarWChar = 203
        VarBinary = 204
        LongVarBinary = 205
    End Enum

    Public Class OleDbCommand
        Inherits DbCommand

        Private _texto As String = ""
        Private _conexao As OleDbConnection
        Private ReadOnly _parametros As New OleDbParameterCollection
        Private _origem As UpdateRowSource = UpdateRowSource.Both

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            _texto = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            _texto = cmdText
            _conexao = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _texto
            End Get
            Set(ByVal value As String)
                _texto = If(value, "")
            End Set
        End Property

        ''' <summary>
        ''' Is stored but never passed to the SQLite command in Prepara. The .NET class applies it
        ''' to each execution.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer = 30

        Public Overrides Property CommandType As CommandType
            Get
                Return CommandType.Text
            End Get
            Set(ByVal value As CommandType)
                ' The getter always gives Text. The .NET class also accepts StoredProcedure and
                ' TableDirect.
                If value <> CommandType.Text Then Throw New NotSupportedException("Only CommandType.Text is supported.")
            End Set
        End Property

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _conexao
            End Get
            Set(ByVal value As OleDbConnection)
                _conexao = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _conexao
            End Get
            Set(ByVal value As DbConnection)
                _conexao = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parametros
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parametros
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction

        Public Overrides Property DesignTimeVisible As Boolean

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _origem
            End Get
            Set(ByVal value As UpdateRowSource)
                _origem = value
            End Set
        End Property

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        ''' <summary>
        ''' Does nothing, whereas the .NET class tries to cancel a running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing and checks nothing. The .NET class throws InvalidOperationException when
        ''' Connection is unset or not open.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        ''' <summary>The SQLite command for the translated text, Nothing when Jet's statement does nothing here.</summary>
        Private Function Prepara(ByRef trad As JetSql.Traducao) As SqliteCommand
            If _conexao Is Nothing OrElse _conexao.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command needs an open and available Connection. The connection's current state is Closed.")
            End If
            trad = JetSql.Traduz(_texto)
            If trad.Ddl Then _conexao.EsqueceColunas()
            If trad.Sql.Length = 0 Then Return Nothing
            If trad.NumParametros > _parametros.Count Then
                ' The .NET provider reports this Jet error as an OleDbException, not an
                ' InvalidOperationException.
                Throw New InvalidOperationException("No value given for one or more required parameters.")
            End If
            Dim cmd As SqliteCommand = _conexao.Sqlite.CreateCommand()
            cmd.CommandText = trad.Sql
            For i As Integer = 0 To trad.NumParametros - 1
                Dim p As SqliteParameter = cmd.CreateParameter()
                p.ParameterName = "@p" & i
                p.Value = _parametros(i).ValorSqlite()
                cmd.Parameters.Add(p)
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim trad As JetSql.Traducao = Nothing
            Using cmd As SqliteCommand = Prepara(trad)
                If cmd Is Nothing Then Return 0
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r As OleDbDataReader = ExecuteReader()
                If r.Read() AndAlso r.FieldCount > 0 Then Return r.GetValue(0)
            End Using
            Return Nothing
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        ''' <summary>
        ''' behavior is ignored, so CloseConnection, SingleRow, SchemaOnly and the rest have no
        ''' effect here, unlike in the .NET class.
        ''' </summary>
        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Dim trad As JetSql.Traducao = Nothing
            Using cmd As SqliteCommand = Prepara(trad)
                If cmd Is Nothing Then Return New OleDbDataReader(Nothing, trad, _conexao)
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    Return New OleDbDataReader(r, trad, _conexao)
                End Using
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Private _tipo As OleDbType
        Private _tipoDado As Boolean   ' type given explicitly (else it follows the value)

        ' OleDbType <-> DbType, first match wins in each direction.
        Private Shared ReadOnly Pares(,) As Integer = {
            {OleDbType.VarWChar, DbType.String}, {OleDbType.VarChar, DbType.AnsiString}, {OleDbType.Integer, DbType.Int32},
            {OleDbType.SmallInt, DbType.Int16}, {OleDbType.BigInt, DbType.Int64}, {OleDbType.UnsignedTinyInt, DbType.Byte},
            {OleDbType.TinyInt, DbType.SByte}, {OleDbType.Boolean, DbType.Boolean}, {OleDbType.Currency, DbType.Currency},
            {OleDbType.Decimal, DbType.Decimal}, {OleDbType.Numeric, DbType.Decimal}, {OleDbType.Double, DbType.Double},
            {OleDbType.Single, DbType.Single}, {OleDbType.DBTimeStamp, DbType.DateTime}, {OleDbType.Date, DbType.DateTime},
            {OleDbType.DBDate, DbType.Date}, {OleDbType.DBTime, DbType.Time}, {OleDbType.Guid, DbType.Guid},
            {OleDbType.VarBinary, DbType.Binary}, {OleDbType.Binary, DbType.Binary}, {OleDbType.LongVarBinary, DbType.Binary},
            {OleDbType.Variant, DbType.Object}, {OleDbType.Empty, DbType.Object}, {OleDbType.WChar, DbType.String},
            {OleDbType.LongVarWChar, DbType.String}, {OleDbType.BSTR, DbType.String}, {OleDbType.Char, DbType.AnsiString},
            {OleDbType.LongVarChar, DbType.AnsiString}}

        Private Shared Function Par(ByVal valor As Integer, ByVal de As Integer) As Integer
            For i As Integer = 0 To Pares.GetLength(0) - 1
                If Pares(i, de) = valor Then Return Pares(i, 1 - de)
            Next
            Return Pares(0, 1 - de)
        End Function

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, Optional ByVal size As Integer = 0, Optional ByVal srcColumn As String = "")
            ParameterName = name
            OleDbType = dataType
            Me.Size = size
            SourceColumn = srcColumn
        End Sub

        Public Property OleDbType As OleDbType
            Get
                If _tipoDado Then Return _tipo
                If Value Is Nothing OrElse Convert.IsDBNull(Value) Then Return OleDbType.VarWChar
                ' A Byte(), Guid or SByte value falls to Case Else and is reported as VarWChar.
                ' The .NET class infers VarBinary, Guid and TinyInt for these.
                Select Case Type.GetTypeCode(Value.GetType())
                    Case TypeCode.Boolean : Return OleDbType.Boolean
                    Case TypeCode.Byte : Return OleDbType.UnsignedTinyInt
                    Case TypeCode.Int16 : Return OleDbType.SmallInt
                    Case TypeCode.Int32 : Return OleDbType.Integer
                    Case TypeCode.Int64 : Return OleDbType.BigInt
                    Case TypeCode.Single : Return OleDbType.Single
                    Case TypeCode.Double : Return OleDbType.Double
                    Case TypeCode.Decimal : Return OleDbType.Decimal
                    Case TypeCode.DateTime : Return OleDbType.DBTimeStamp
                    Case Else : Return OleDbType.VarWChar
                End Select
            End Get
            Set(ByVal value As OleDbType)
                _tipo = value
                _tipoDado = True
            End Set
        End Property

        Public Overrides Property DbType As DbType
            Get
                Return CType(Par(OleDbType, 0), DbType)
            End Get
            Set(ByVal value As DbType)
                OleDbType = CType(Par(value, 1), OleDbType)
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _tipoDado = False
        End Sub

        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        ''' <summary>
        ''' The value as stored (db.md §4.3): Boolean -1/0, dates as "yyyy-MM-dd HH:mm:ss" text (DBDate keeps the
        ''' day only), Decimal/Single as Double. A String given for a typed parameter is read in the current culture.
        ''' </summary>
        Friend Function ValorSqlite() As Object
            Dim v As Object = Value
            If v Is Nothing OrElse Convert.IsDBNull(v) Then Return DBNull.Value
            If _tipoDado AndAlso (TypeOf v Is String OrElse _tipo = OleDbType.Boolean) Then
                Try
                    Select Case _tipo
                        Case OleDbType.Boolean : v = CBool(v)
                        Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp, OleDbType.DBTime : v = CDate(v)
                        Case OleDbType.SmallInt, OleDbType.Integer, OleDbType.BigInt, OleDbType.TinyInt, OleDbType.UnsignedTinyInt
                            v = CLng(v)
                        Case OleDbType.Single, OleDbType.Double, OleDbType.Currency, OleDbType.Decimal, OleDbType.Numeric
                            v = CDbl(v)
                    End Select
                Catch ex As InvalidCastException
                End Try
            End If
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            If TypeOf v Is Date Then
                Dim d As Date = CDate(v)
                If _tipoDado AndAlso _tipo = OleDbType.DBDate Then d = d.Date
                Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            End If
            If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return CDbl(v)
            If TypeOf v Is Char Then Return CStr(v)
            Return v
        End Function

    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _lista As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            ' Nothing is added as it is, and so is a parameter that already belongs to another
            ' collection. The .NET collection throws ArgumentNullException or ArgumentException
            ' for these.
            _lista.Add(value)
            Return value
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal dataType As OleDbType, Optional ByVal size As Integer = 0, Optional ByVal sourceColumn As String = "") As OleDbParameter
            Return Add(New OleDbParameter(name, dataType, size, sourceColumn))
        End Function

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            _lista.Add(CType(value, OleDbParameter))
            Return _lista.Count - 1
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return _lista(index)
            End Get
            Set(ByVal value As OleDbParameter)
                _lista(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                Dim i As Integer = IndexOf(parameterName)
                If i < 0 Then Throw New IndexOutOfRangeException("An OleDbParameter with ParameterName '" & parameterName & "' is not contained by this OleDbParameterCollection.")
                Return _lista(i)
            End Get
            Set(ByVal value As OleDbParameter)
                ' An unknown name makes IndexOf give -1, and the list then throws
                ' ArgumentOutOfRangeException. The .NET collection throws
                ' IndexOutOfRangeException, as the getter above does; RemoveAt and SetParameter by
                ' name behave the same way here.
                _lista(IndexOf(parameterName)) = value
            End Set
        End Property

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _lista.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _lista
            End Get
        End Property

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            _lista.Clear()
        End Sub

        Public Overloads Overrides Function Contains(ByVal value As Object) As Boolean
            Return _lista.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overloads Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(_lista, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _lista.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return _lista(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return Item(parameterName)
        End Function

        Public Overloads Overrides Function IndexOf(ByVal value As Object) As Integer
            Return _lista.IndexOf(TryCast(value, OleDbParameter))
        End Function

        ''' <summary>Exact name first, then ignoring case.</summary>
        Public Overloads Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Dim i As Integer = _lista.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName))
            If i < 0 Then i = _lista.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
            Return i
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            _lista.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            ' A parameter that is not in the list is silently ignored. The .NET collection throws
            ' ArgumentException.
            _lista.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal index As Integer)
            _lista.RemoveAt(index)
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal parameterName As String)
            _lista.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            _lista(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            _lista(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub

    End Class

End Namespace
