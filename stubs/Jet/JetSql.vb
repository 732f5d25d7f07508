' Stand-in for the Jet OLE DB provider (System.Data.OleDb) used off Windows: translation of the Jet SQL the
' program writes into SQLite's (db.md §3), the type map of the declared column types (§4.2) and the Jet
' functions SQLite lacks, as SQLite functions.
Option Strict Off
Option Explicit On

Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Friend Class Traducao
            Public Sql As String = ""
            Public NumParametros As Integer
            Public Ddl As Boolean
            ''' <summary>Per result column, the column under SUM/MIN/MAX(column) (its type is the result's), else Nothing.</summary>
            Public Dicas As List(Of String)
        End Class

        Private Shared ReadOnly Cache As New Dictionary(Of String, Traducao)
        Private Const FormatoData As String = "yyyy-MM-dd HH:mm:ss"

        Friend Shared Function Traduz(ByVal sql As String) As Traducao
            Dim t As Traducao = Nothing
            SyncLock Cache
                If Cache.TryGetValue(sql, t) Then Return t
            End SyncLock
            t = Traduz(Tokens(sql))
            SyncLock Cache
                If Cache.Count > 5000 Then Cache.Clear()
                Cache(sql) = t
            End SyncLock
            Return t
        End Function

#Region " Tokens "
        ' A token is its text: 'string' (a Jet "string" is turned into 'string', a #m/d/yyyy h:m:s# date into
        ' 'yyyy-MM-dd HH:mm:ss'), [name], @param, word, number or operator.
        Private Shared Function Tokens(ByVal sql As String) As List(Of String)
            Dim l As New List(Of String)
            Dim i As Integer = 0
            Dim n As Integer = sql.Length
            While i < n
                Dim c As Char = sql(i)
                Dim j As Integer = i + 1
                If Char.IsWhiteSpace(c) Then
                    i = j
                    Continue While
                ElseIf c = "'"c OrElse c = """"c Then
                    Dim sb As New StringBuilder("'")
                    While j < n AndAlso Not (sql(j) = c AndAlso Not (j + 1 < n AndAlso sql(j + 1) = c))
                        If sql(j) = c Then j += 1
                        sb.Append(If(sql(j) = "'"c, "''", sql(j)))
                        j += 1
                    End While
                    l.Add(sb.Append("'").ToString())
                    i = j + 1
                    Continue While
                ElseIf c = "#"c Then
                    j = sql.IndexOf("#"c, j) + 1
                    Dim d As Date = Date.Parse(sql.Substring(i + 1, j - i - 2), CultureInfo.InvariantCulture)
                    l.Add("'" & d.ToString(FormatoData, CultureInfo.InvariantCulture) & "'")
                    i = j
                    Continue While
                ElseIf c = "["c Then
                    j = sql.IndexOf("]"c, j) + 1
                    If j = 0 Then j = n
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c Then
                    While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < n AndAlso Char.IsDigit(sql(j))) Then
                    While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c)
                        j += 1
                    End While
                ElseIf j < n AndAlso Array.IndexOf({"<>", "<=", ">=", "!=", "==", "||"}, sql.Substring(i, 2)) >= 0 Then
                    j += 1
                End If
                l.Add(sql.Substring(i, j - i))
                i = j
            End While
            Return l
        End Function

        Private Shared Function Junta(ByVal t As IList(Of String)) As String
            Dim sb As New StringBuilder
            For k As Integer = 0 To t.Count - 1
                If k > 0 AndAlso t(k) <> "." AndAlso t(k - 1) <> "." AndAlso t(k) <> "," AndAlso t(k) <> ")" AndAlso t(k - 1) <> "(" Then sb.Append(" ")
                sb.Append(t(k))
            Next
            Return sb.ToString()
        End Function

        ''' <summary>The word in upper case (keywords, names), "" for other tokens.</summary>
        Private Shared Function U(ByVal t As List(Of String), ByVal k As Integer) As String
            If k < 0 OrElse k >= t.Count OrElse Not (Char.IsLetter(t(k)(0)) OrElse t(k)(0) = "_"c) Then Return ""
            Return t(k).ToUpperInvariant()
        End Function

        ''' <summary>Index of the first word w at parenthesis depth 0 from index de, -1 if none.</summary>
        Private Shared Function Acha(ByVal t As List(Of String), ByVal w As String, ByVal de As Integer, Optional ByVal ate As Integer = -1) As Integer
            Dim prof As Integer = 0
            If ate < 0 Then ate = t.Count
            For k As Integer = de To ate - 1
                If t(k) = "(" Then prof += 1
                If t(k) = ")" Then prof -= 1
                If prof = 0 AndAlso (U(t, k) = w OrElse t(k) = w) AndAlso (k = 0 OrElse t(k - 1) <> ".") Then Return k
            Next
            Return -1
        End Function

        ''' <summary>Splits t(de..ate-1) at the commas of depth 0.</summary>
        Private Shared Function Divide(ByVal t As List(Of String), ByVal de As Integer, ByVal ate As Integer) As List(Of List(Of String))
            Dim partes As New List(Of List(Of String))
            Do
                Dim v As Integer = Acha(t, ",", de, ate)
                If v < 0 Then v = ate
                partes.Add(t.GetRange(de, v - de))
                de = v + 1
            Loop While de < ate
            Return partes
        End Function
#End Region

#Region " Translation "
        Private Shared Function Traduz(ByVal t As List(Of String)) As Traducao
            Dim r As New Traducao
            Dim fim As Integer = t.Count
            While fim > 0 AndAlso t(fim - 1) = ";"
                fim -= 1
            End While
            t = t.GetRange(0, fim)
            If t.Count = 0 Then Return r
            r.Ddl = Array.IndexOf({"ALTER", "CREATE", "DROP"}, U(t, 0)) >= 0
            If U(t, 0) = "ALTER" AndAlso U(t, 3) = "ALTER" Then Return r   ' ALTER TABLE t ALTER col …: SQLite cannot, Jet's change is not needed
            If U(t, 0) = "ALTER" AndAlso U(t, 3) = "ADD" Then
                r.Sql = AlterAdd(t)
                Return r
            End If

            Dim prof As Integer = 0
            Dim profSet As Integer = -1
            Dim limite As String = Nothing
            Dim k As Integer = 0
            While k < t.Count
                Dim w As String = If(k > 0 AndAlso t(k - 1) = ".", "", U(t, k))
                Dim seguinte As String = If(k + 1 < t.Count, t(k + 1), "")
                If t(k) = "(" Then prof += 1
                If t(k) = ")" Then prof -= 1
                Select Case w
                    Case "SET"
                        profSet = prof
                    Case "WHERE", "FROM"
                        If prof = profSet Then profSet = -1
                    Case "TRUE", "FALSE"
                        ' Yes/No is -1/0: "x = True" becomes "x <> 0" (a stored 1 is true too); in SET it is -1.
                        Dim anterior As String = If(k > 0, t(k - 1), "")
                        If (anterior = "=" OrElse anterior = "<>") AndAlso prof <> profSet Then
                            t(k - 1) = If((anterior = "=") = (w = "TRUE"), "<>", "=")
                            t(k) = "0"
                        Else
                            t(k) = If(w = "TRUE", "-1", "0")
                        End If
                    Case "NOW"
                        If seguinte <> "(" Then t.InsertRange(k + 1, {"(", ")"})
                    Case "ISNULL", "LEFT", "INT"
                        If seguinte = "(" Then t(k) = "jet_" & w.ToLowerInvariant()
                    ' TOP n becomes LIMIT n, which stops at exactly n rows. Jet's TOP also returns
                    ' the rows that tie with the last one under the ORDER BY, so such queries can
                    ' give fewer rows here.
                    Case "TOP"
                        If prof = 0 AndAlso Array.IndexOf({"SELECT", "DISTINCT"}, U(t, k - 1)) >= 0 Then
                            limite = seguinte
                            t.RemoveRange(k, 2)
                            Continue While
                        End If
                    Case "DELETE"
                        If seguinte = "*" Then t.RemoveAt(k + 1)
                End Select
                k += 1
            End While
            If limite IsNot Nothing Then t.AddRange({"LIMIT", limite})

            If U(t, 0) = "UPDATE" Then t = UpdateJoin(t)
            r.Dicas = ListaSelect(t)

            ' Jet binds the i-th distinct @name to the i-th parameter, whatever its name; surplus ones are ignored.
            Dim nomes As New List(Of String)
            For k = 0 To t.Count - 1
                If t(k).StartsWith("@") Then
                    Dim nome As String = t(k).ToLowerInvariant()
                    If Not nomes.Contains(nome) Then nomes.Add(nome)
                    t(k) = "@p" & nomes.IndexOf(nome)
                End If
            Next
            r.NumParametros = nomes.Count
            r.Sql = Junta(t)
            Return r
        End Function

        ''' <summary>
        ''' "UPDATE a AS x INNER JOIN b AS y ON cond SET x.c = … [WHERE w]" becomes
        ''' "UPDATE a AS x SET c = … FROM b AS y WHERE (cond) AND (w)".
        ''' </summary>
        Private Shared Function UpdateJoin(ByVal t As List(Of String)) As List(Of String)
            Dim iJoin As Integer = Acha(t, "INNER", 1)
            Dim iSet As Integer = Acha(t, "SET", 1)
            If iJoin < 0 OrElse iSet < iJoin Then Return t
            Dim iOn As Integer = Acha(t, "ON", iJoin, iSet)
            Dim iFimOn As Integer = Acha(t, "INNER", iOn, iSet)
            If iFimOn < 0 Then iFimOn = iSet
            Dim iWhere As Integer = Acha(t, "WHERE", iSet)
            Dim fimSet As Integer = If(iWhere < 0, t.Count, iWhere)
            Dim r As New List(Of String)(t.GetRange(0, iJoin))
            r.Add("SET")
            For Each atrib As List(Of String) In Divide(t, iSet + 1, fimSet)
                If atrib.Count > 2 AndAlso atrib(1) = "." Then atrib.RemoveRange(0, 2)
                r.AddRange(atrib)
                r.Add(",")
            Next
            r(r.Count - 1) = "FROM"
            r.AddRange(t.GetRange(iJoin + 2, iOn - iJoin - 2))
            r.AddRange(t.GetRange(iFimOn, iSet - iFimOn))
            r.Add("WHERE")
            r.Add("(")
            r.AddRange(t.GetRange(iOn + 1, iFimOn - iOn - 1))
            r.Add(")")
            If iWhere >= 0 Then
                r.AddRange({"AND", "("})
                r.AddRange(t.GetRange(iWhere + 1, t.Count - iWhere - 1))
                r.Add(")")
            End If
            Return r
        End Function

        ''' <summary>
        ''' In the outer SELECT list, an alias used by a later item (Jet allows it, SQLite does not) is replaced by
        ''' its expression. Returns the per-column type hints (see Traducao.Dicas).
        ''' </summary>
        Private Shared Function ListaSelect(ByVal t As List(Of String)) As List(Of String)
            Dim iSel As Integer = Acha(t, "SELECT", 0)
            If iSel < 0 Then Return Nothing
            Dim ini As Integer = iSel + 1
            If U(t, ini) = "DISTINCT" OrElse U(t, ini) = "ALL" Then ini += 1
            Dim iFrom As Integer = Acha(t, "FROM", ini)
            If iFrom < 0 Then iFrom = t.Count
            Dim itens As List(Of List(Of String)) = Divide(t, ini, iFrom)
            Dim aliases As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
            Dim dicas As New List(Of String)
            Dim mudou As Boolean = False
            For Each item As List(Of String) In itens
                For k As Integer = item.Count - 1 To 0 Step -1
                    If aliases.ContainsKey(item(k)) AndAlso (k = 0 OrElse item(k - 1) <> ".") AndAlso
                       (k + 1 = item.Count OrElse (item(k + 1) <> "(" AndAlso item(k + 1) <> ".")) AndAlso
                       Not (k > 0 AndAlso U(item, k - 1) = "AS") Then
                        Dim expr As New List(Of String) From {"("}
                        expr.AddRange(aliases(item(k)))
                        expr.Add(")")
                        item.RemoveAt(k)
                        item.InsertRange(k, expr)
                        mudou = True
                    End If
                Next
                Dim n As Integer = item.Count
                If n = 0 OrElse item(n - 1) = "*" Then Return Nothing
                If n > 2 AndAlso U(item, n - 2) = "AS" Then
                    aliases(item(n - 1).Trim("["c, "]"c)) = item.GetRange(0, n - 2)
                    n -= 2
                End If
                Dim dica As String = Nothing
                If (n = 4 OrElse n = 6 AndAlso item(3) = ".") AndAlso Array.IndexOf({"SUM", "MIN", "MAX"}, U(item, 0)) >= 0 AndAlso item(1) = "(" AndAlso item(n - 1) = ")" Then
                    dica = item(n - 2).Trim("["c, "]"c)
                End If
                dicas.Add(dica)
            Next
            If mudou Then
                Dim novo As New List(Of String)
                For Each item As List(Of String) In itens
                    novo.AddRange(item)
                    novo.Add(",")
                Next
                novo.RemoveAt(novo.Count - 1)
                t.RemoveRange(ini, iFrom - ini)
                t.InsertRange(ini, novo)
            End If
            Return dicas
        End Function

        ''' <summary>
        ''' "ALTER TABLE t ADD [COLUMN] a TYPE [DEFAULT x], b …": one SQLite ALTER per column, Jet types mapped to
        ''' the declared types of the templates (db.md §4.2).
        ''' </summary>
        Private Shared Function AlterAdd(ByVal t As List(Of String)) As String
            Dim ini As Integer = If(U(t, 4) = "COLUMN", 5, 4)
            Dim sb As New StringBuilder
            For Each col As List(Of String) In Divide(t, ini, t.Count)
                Dim resto As Integer = 2
                Dim tam As String = ""
                If col.Count > 4 AndAlso col(2) = "(" Then
                    tam = "(" & col(3) & ")"
                    resto = 5
                End If
                Dim tipo As String
                Select Case U(col, 1)
                    Case "BIT", "YESNO", "LOGICAL", "BOOLEAN" : tipo = "BIT NOT NULL ON CONFLICT REPLACE"
                        If Acha(col, "DEFAULT", resto) < 0 Then col.AddRange({"DEFAULT", "0"})
                    Case "LONG", "INTEGER", "INT", "INTEGER4", "COUNTER", "AUTOINCREMENT" : tipo = "INT"
                    Case "SHORT", "SMALLINT", "INTEGER2" : tipo = "SMALLINT"
                    Case "BYTE", "TINYINT", "INTEGER1" : tipo = "TINYINT"
                    Case "CURRENCY", "MONEY" : tipo = "CURRENCY"
                    Case "SINGLE", "REAL", "FLOAT4" : tipo = "REAL"
                    Case "DOUBLE", "FLOAT", "FLOAT8", "NUMBER" : tipo = "DOUBLE"
                    Case "DATETIME", "DATE", "TIME" : tipo = "DATETIME"
                    Case "TEXT", "CHAR", "VARCHAR", "STRING", "ALPHANUMERIC" : tipo = "TEXT" & tam & " COLLATE NOCASE"
                    Case "LONGTEXT", "MEMO", "NOTE", "LONGCHAR" : tipo = "LONGTEXT COLLATE NOCASE"
                    Case Else : tipo = col(1) & tam
                End Select
                sb.AppendFormat("ALTER TABLE {0} ADD COLUMN {1} {2} {3};", t(2), col(0), tipo, Junta(col.GetRange(resto, col.Count - resto)))
            Next
            Return sb.ToString()
        End Function
#End Region

#Region " Types "
        ''' <summary>CLR type of a declared SQLite column type (the templates use Jet's names), Nothing if none.</summary>
        Friend Shared Function TipoClr(ByVal decl As String) As Type
            If String.IsNullOrEmpty(decl) Then Return Nothing
            Select Case Regex.Match(decl.ToUpperInvariant(), "^\w*").Value
                Case "INTEGER", "INT", "LONG", "COUNTER", "AUTOINCREMENT", "INTEGER4", "INT4" : Return GetType(Integer)
                Case "SMALLINT", "SHORT", "INTEGER2" : Return GetType(Short)
                Case "TINYINT", "BYTE", "INTEGER1" : Return GetType(Byte)
                Case "BIT", "BOOLEAN", "YESNO", "LOGICAL" : Return GetType(Boolean)
                Case "CURRENCY", "MONEY", "DECIMAL", "NUMERIC" : Return GetType(Decimal)
                Case "REAL", "SINGLE", "FLOAT4" : Return GetType(Single)
                Case "DOUBLE", "FLOAT", "FLOAT8", "NUMBER" : Return GetType(Double)
                Case "DATETIME", "DATE", "TIME", "TIMESTAMP" : Return GetType(Date)
                Case "TEXT", "CHAR", "VARCHAR", "NVARCHAR", "LONGTEXT", "MEMO", "NOTE", "STRING" : Return GetType(String)
                Case "BLOB", "BINARY", "LONGBINARY", "IMAGE" : Return GetType(Byte())
            End Select
            Return Nothing
        End Function

        Friend Shared Function PareceData(ByVal s As String) As Boolean
            Return Regex.IsMatch(s, "^\d{4}-\d\d-\d\d( \d\d:\d\d:\d\d(\.\d+)?)?$")
        End Function
#End Region

#Region " Jet functions "
        Private Shared _registradas As Boolean

        Friend Shared Sub RegistraFuncoes()
            If _registradas Then Return
            For Each tipo As Type In {GetType(FnNow), GetType(FnDateAdd), GetType(FnInt), GetType(FnUCase), GetType(FnLCase), GetType(FnIsNull), GetType(FnLeft)}
                SqliteFunction.RegisterFunction(tipo)
            Next
            _registradas = True
        End Sub

        <SqliteFunction(Name:="now", Arguments:=0, FuncType:=FunctionType.Scalar)>
        Private Class FnNow : Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal a() As Object) As Object
                ' Gives the time as 'yyyy-MM-dd HH:mm:ss' text, the form dates are stored in here.
                ' Jet's Now() gives a Date/Time value.
                Return Date.Now.ToString(FormatoData, CultureInfo.InvariantCulture)
            End Function
        End Class

        <SqliteFunction(Name:="dateadd", Arguments:=3, FuncType:=FunctionType.Scalar)>
        Private Class FnDateAdd : Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal a() As Object) As Object
                If Convert.IsDBNull(a(2)) Then Return a(2)
                Dim d As Date = Date.Parse(CStr(a(2)), CultureInfo.InvariantCulture)
                ' Like Jet, a Null date passes through as Null. The result is text in FormatoData
                ' form, whereas Jet's DateAdd gives a Date/Time value.
                Return Microsoft.VisualBasic.DateAndTime.DateAdd(CStr(a(0)), CDbl(a(1)), d).ToString(FormatoData, CultureInfo.InvariantCulture)
            End Function
        End Class

        <SqliteFunction(Name:="jet_int", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Private Class FnInt : Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal a() As Object) As Object
                ' Rounds down like Jet's Int, so -2.5 gives -3. The result is always a Long,
                ' whereas Jet's Int keeps the numeric type of its argument.
                Return If(Convert.IsDBNull(a(0)), a(0), CObj(CLng(Math.Floor(CDbl(a(0))))))
            End Function
        End Class

        <SqliteFunction(Name:="ucase", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Private Class FnUCase : Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal a() As Object) As Object
                Return If(Convert.IsDBNull(a(0)), a(0), CObj(CStr(a(0)).ToUpper()))
            End Function
        End Class

        <SqliteFunction(Name:="lcase", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Private Class FnLCase : Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal a() As Object) As Object
                Return If(Convert.IsDBNull(a(0)), a(0), CObj(CStr(a(0)).ToLower()))
            End Function
        End Class

        <SqliteFunction(Name:="jet_isnull", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Private Class FnIsNull : Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal a() As Object) As Object
                Return If(Convert.IsDBNull(a(0)), -1, 0)
            End Function
        End Class

        <SqliteFunction(Name:="jet_left", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Private Class FnLeft : Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal a() As Object) As Object
                Return If(Convert.IsDBNull(a(0)), a(0), CObj(Microsoft.VisualBasic.Strings.Left(CStr(a(0)), CInt(a(1)))))
            End Function
        End Class
#End Region

    End Class

End Namespace
