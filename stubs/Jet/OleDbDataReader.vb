' Stand-in for the Jet OLE DB provider (System.Data.OleDb) used off Windows: data reader and data adapter.
' The reader reads the whole result at once (so no SQLite lock outlives the call) and gives each column the
' CLR type Jet would (db.md §4.2) from the declared type of the SQLite column.
Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Inherits DbDataReader

        Private _nomes() As String = {}
        Private _decl() As String = {}
        Private _tipos() As Type = {}
        Private ReadOnly _linhas As New List(Of Object())
        Private _pos As Integer = -1
        Private _fechado As Boolean
        Private _afetados As Integer = -1

        Friend Sub New(ByVal r As SqliteDataReader, ByVal trad As JetSql.Traducao, ByVal cn As OleDbConnection)
            If r Is Nothing Then Return
            ' Jet runs one statement: the first result with columns is kept, the others still run.
            Do While r.FieldCount = 0 AndAlso r.NextResult()
            Loop
            Dim n As Integer = r.FieldCount
            ReDim _nomes(n - 1), _decl(n - 1), _tipos(n - 1)
            For i As Integer = 0 To n - 1
                _nomes(i) = r.GetName(i)
                _decl(i) = r.GetDataTypeName(i)
                _tipos(i) = JetSql.TipoClr(_decl(i))
                ' An expression column has no declared type: SUM/MIN/MAX(column) takes the column's.
                If _tipos(i) Is Nothing AndAlso trad.Dicas IsNot Nothing AndAlso i < trad.Dicas.Count AndAlso trad.Dicas(i) IsNot Nothing Then
                    Dim t As Type = JetSql.TipoClr(cn.TipoColuna(trad.Dicas(i)))
                    If t Is GetType(Boolean) OrElse t Is GetType(Byte) OrElse t Is GetType(Short) Then t = GetType(Integer)
                    _tipos(i) = t
                End If
            Next
            While r.Read()
                Dim linha(n - 1) As Object
                For i As Integer = 0 To n - 1
                    Try
                        linha(i) = r.GetValue(i)
                    Catch ex As Exception
                        linha(i) = If(r.IsDBNull(i), DBNull.Value, CObj(r.GetString(i)))
                    End Try
                Next
                _linhas.Add(linha)
            End While
            Do While r.NextResult()
            Loop
            _afetados = r.RecordsAffected
            For i As Integer = 0 To n - 1
                If _tipos(i) Is Nothing Then _tipos(i) = TipoDosValores(i)
                For Each linha As Object() In _linhas
                    linha(i) = Converte(linha(i), _tipos(i))
                Next
            Next
        End Sub

        ''' <summary>Type of an untyped column from its values: Int64 as Int32, ISO date text as DateTime.</summary>
        Private Function TipoDosValores(ByVal i As Integer) As Type
            Dim achados As New List(Of Type)
            For Each linha As Object() In _linhas
                Dim v As Object = linha(i)
                If Convert.IsDBNull(v) Then Continue For
                Dim tv As Type = v.GetType()
                If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then tv = GetType(Integer)
                If TypeOf v Is String AndAlso JetSql.PareceData(CStr(v)) Then tv = GetType(Date)
                If Not achados.Contains(tv) Then achados.Add(tv)
            Next
            If achados.Count = 1 Then Return achados(0)
            If achados.Count > 0 AndAlso achados.TrueForAll(Function(x) x Is GetType(Integer) OrElse x Is GetType(Long) OrElse x Is GetType(Double)) Then
                Return If(achados.Contains(GetType(Double)), GetType(Double), GetType(Long))
            End If
            Return If(achados.Count > 0 AndAlso achados.TrueForAll(Function(x) x Is GetType(String) OrElse x Is GetType(Date)), GetType(String), GetType(Object))
        End Function

        Private Shared Function Converte(ByVal v As Object, ByVal t As Type) As Object
            If Convert.IsDBNull(v) OrElse t Is GetType(Object) Then Return v
            Try
                If t Is GetType(Date) AndAlso TypeOf v Is String Then
                    Dim d As Date
                    If Date.TryParse(CStr(v), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                    Return v
                ElseIf t Is GetType(Decimal) Then
                    Return Math.Round(Convert.ToDecimal(v, CultureInfo.InvariantCulture), 4)
                End If
                Return Convert.ChangeType(v, t, CultureInfo.InvariantCulture)
            Catch ex As Exception
                Return v
            End Try
        End Function

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _nomes.Length
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _linhas.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _fechado
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _afetados
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Sub Close()
            _fechado = True
        End Sub

        Public Overrides Function Read() As Boolean
            If _fechado Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            If _pos < _linhas.Count Then _pos += 1
            Return _pos < _linhas.Count
        End Function

        Public Overrides Function NextResult() As Boolean
            _pos = _linhas.Count
            Return False
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            If _pos < 0 OrElse _pos >= _linhas.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
            Return _linhas(_pos)(ordinal)
        End Function

        ''' <summary>
        ''' The row at the current position is copied without the check GetValue makes. A call
        ''' before Read or after the last row therefore fails with an index error, whereas
        ''' OleDbDataReader throws InvalidOperationException.
        ''' </summary>
        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            Array.Copy(_linhas(_pos), values, n)
            Return n
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return _nomes(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Dim i As Integer = Array.IndexOf(_nomes, name)
            If i < 0 Then i = Array.FindIndex(_nomes, Function(x) String.Equals(x, name, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Throw New IndexOutOfRangeException(name)
            Return i
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return _tipos(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            ' This gives the SQLite declared type, or the CLR type's name when none was declared.
            ' OleDbDataReader instead gives OLE DB type names such as DBTYPE_I4.
            Return If(String.IsNullOrEmpty(_decl(ordinal)), _tipos(ordinal).Name, _decl(ordinal))
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return Convert.IsDBNull(GetValue(ordinal))
        End Function

        ''' <summary>
        ''' This getter and the typed ones below convert the value through Convert, so GetBoolean on
        ''' an Integer column gives True for any non-zero value. OleDbDataReader instead throws
        ''' InvalidCastException when the column is not of the requested type.
        ''' </summary>
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return Convert.ToDateTime(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return CType(GetValue(ordinal), Guid)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        ''' <summary>
        ''' A null value gives an empty string here, since Convert.ToString turns DBNull into one,
        ''' whereas OleDbDataReader throws for a null value.
        ''' </summary>
        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal))
        End Function

        ''' <summary>
        ''' Reading bytes by offset is refused here, whereas OleDbDataReader copies them from a
        ''' binary column into the buffer. GetChars and GetSchemaTable below are refused the same
        ''' way.
        ''' </summary>
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

    End Class

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return CType(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

    End Class

End Namespace
