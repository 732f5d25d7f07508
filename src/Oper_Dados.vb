''' <summary>
''' Static helpers that run SQL text over OLE DB and return the results as DataTables, DataSets,
''' readers, scalars or affected-row counts, or bind them to a ComboBox. Most operations come in two
''' forms. The connection form builds a temporary command on that connection and forwards to the
''' command form, which sets the text, attaches any parameters and executes. Optional query
''' parameters are passed as flat name/value pairs and flow through AdicionarParametros,
''' AddParametro and CriarParametro, which pick a DbType from each value's runtime type. Most
''' methods catch their own exceptions, often showing a message box, and hand the caller Nothing, an
''' empty result, zero or a supplied default instead.
''' </summary>
Public Class Oper_Dados

#Region " CARREGAR COMBOBOX "
    ''' <summary>
    ''' Wraps the connection in a temporary command and delegates to the command overload. The
    ''' command is disposed only after the table has been filled and bound, so the bound DataTable
    ''' keeps its rows.
    ''' </summary>
    Public Shared Sub CarregaComboBox(ByRef cmbBox As System.Windows.Forms.ComboBox, _
                                      ByRef cn As System.Data.OleDb.OleDbConnection, _
                                      ByVal strSql As String, _
                                      ByVal valorMember As String, _
                                      ByVal displayMember As String, _
                                      ByRef valorSelected As Object, _
                                      Optional ByVal indexSelected As Integer = -1, _
                                      Optional ByVal flatStilo As System.Windows.Forms.FlatStyle = FlatStyle.System)

        Using cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            cmd.Connection = cn
            CarregaComboBox(cmbBox, cmd, strSql, valorMember, displayMember, valorSelected, indexSelected, flatStilo)
        End Using
    End Sub
    Public Shared Sub CarregaComboBox(ByRef cmbBox As System.Windows.Forms.ComboBox, _
                                      ByRef cmd As OleDb.OleDbCommand, _
                                      ByVal strSql As String, _
                                      ByVal valorMember As String, _
                                      ByVal displayMember As String, _
                                      ByRef valorSelected As Object, _
                                      Optional ByVal indexSelected As Integer = -1, _
                                      Optional ByVal flatStilo As System.Windows.Forms.FlatStyle = FlatStyle.System)

        ' An exception from loading or binding ends the method with no message, and properties
        ' already set before it stay set. A failed query reaches here as a Nothing table from
        ' GetDataTable, after its own message box, and becomes the DataSource.
        Try
            Dim dt As DataTable = GetDataTable(cmd, strSql)

            With cmbBox
                .FlatStyle = flatStilo
                ' Both member names are set before DataSource so the list is attached with its
                ' value and display columns already known.
                .ValueMember = valorMember
                .DisplayMember = displayMember
                .DataSource = dt
                ' Selection works in two directions. An index of 0 or more selects that row and
                ' writes its value back through the ByRef valorSelected; for example, 2 selects
                ' the third row. The default of -1 uses the value passed in to pick the row
                ' instead.
                If (indexSelected > -1) Then
                    .SelectedIndex = indexSelected
                    valorSelected = .SelectedValue
                Else
                    .SelectedValue = valorSelected
                End If
            End With
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region " DATAADAPTER "
    ' Obètem o DataAdapter para uma consulta sql
    Public Overloads Shared Function GetDataAdapter(ByRef cmd As OleDb.OleDbCommand) As OleDb.OleDbDataAdapter
        ' Only builds the adapter around the command. No query runs until the caller fills with
        ' it; if construction fails, the message shows the command text and Nothing is returned.
        Dim da As OleDb.OleDbDataAdapter = Nothing
        Try
            da = New OleDb.OleDbDataAdapter(cmd)
        Catch ex As Exception
            MessageBox.Show(ex.Message & " -> " & cmd.CommandText, " -> GetDataAdapter")
        End Try
        Return da
    End Function
    ''' <summary>
    ''' Same as the command form, but the adapter creates its own select command from the text and
    ''' connection.
    ''' </summary>
    Public Overloads Shared Function GetDataAdapter(ByVal strSql As String, ByRef cn As OleDb.OleDbConnection) As OleDb.OleDbDataAdapter
        Dim da As OleDb.OleDbDataAdapter = Nothing
        Try
            da = New OleDb.OleDbDataAdapter(strSql, cn)
        Catch ex As Exception
            MessageBox.Show(ex.Message & " -> " & strSql, " -> GetDataAdapter")
        End Try
        Return da
    End Function
#End Region

#Region " DATATABLE "

    ' Obtém na DATATABLE da consulta sql 
    Public Overloads Shared Sub GetDataTable(ByRef dt As DataTable, _
                                             ByRef cn As OleDb.OleDbConnection, _
                                             ByVal strSql As String, _
                                             ByVal ParamArray aParametro As Object())
        ' Fill appends to the table passed in. Rows already in dt stay, and if dt has a primary
        ' key, incoming rows with a matching key update the existing rows instead of being
        ' duplicated.
        Try
            Using cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand()
                cmd.Connection = cn
                cmd.CommandType = CommandType.Text
                cmd.CommandText = strSql
                'Carregando os parameters do comando
                If (aParametro.Length > 0) Then
                    AdicionarParametros(cmd, aParametro)
                End If
                Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(cmd)
                ' DataAdapter.Fill opens a closed connection for the call and closes it
                ' afterwards, but leaves an already open connection open. This holds for every
                ' Fill in this class.
                da.Fill(dt)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "OperDados.GetDataTable 1")
        End Try
    End Sub
    ''' <summary>
    ''' The temporary command is disposed on return, after GetDataTable has already filled the table
    ''' and handed it back.
    ''' </summary>
    Public Overloads Shared Function GetDataTable(ByRef cn As OleDb.OleDbConnection, _
                                                  ByVal strSql As String, _
                                                  ByVal ParamArray aParametro As Object()) As DataTable
        'Cria o command
        Using cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            cmd.Connection = cn
            Return GetDataTable(cmd, strSql, aParametro)
        End Using

    End Function
    ''' <summary>
    ''' Reuses the caller's command. It overwrites CommandText and appends new parameters to any
    ''' already attached, so a command reused across calls keeps its old parameters unless the
    ''' caller clears them.
    ''' </summary>
    Public Overloads Shared Function GetDataTable(ByRef cmd As OleDb.OleDbCommand, _
                                                  ByVal strSql As String, _
                                                  ByVal ParamArray aParametro As Object()) As DataTable
        cmd.CommandType = CommandType.Text
        cmd.CommandText = strSql

        'Carregando os parameters do comando
        If (aParametro.Length > 0) Then
            AdicionarParametros(cmd, aParametro)
        End If
        Return GetDataTable(cmd)
    End Function
    Public Overloads Shared Function GetDataTable(ByRef cmd As OleDb.OleDbCommand) As DataTable
        Dim dt As DataTable = New DataTable()
        Try
            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
            ' On failure the result is Nothing rather than an empty table. A query that succeeds
            ' with no rows still returns an empty DataTable that has its columns.
            dt = Nothing
            MessageBox.Show(ex.Message, "OperDados.GetDataTable 2")
        End Try

        Return dt
    End Function

#End Region

#Region " DATASET "

    ' Obétem o DataSet de uma consulta sql
    Public Overloads Shared Sub GetDataSet(ByRef ds As DataSet, _
                                   ByRef cn As OleDb.OleDbConnection, _
                                   ByVal strSql As String, _
                                   ByVal ParamArray aParametro() As Object)
        Try
            Using cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand()
                cmd.Connection = cn
                cmd.CommandType = CommandType.Text
                cmd.CommandText = strSql

                'Carregando os parameters do comando
                If (aParametro.Length > 0) Then
                    AdicionarParametros(cmd, aParametro)
                End If

                Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(cmd)
                ' Filling a DataSet creates one table per result set, named "Table", "Table1" and
                ' so on, unless tables or mappings already exist.
                da.Fill(ds)

            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "OperDados.GetDataSet 1")
        End Try

    End Sub

    Public Overloads Shared Function GetDataSet(ByRef cn As OleDb.OleDbConnection, _
                                        ByVal strSql As String, _
                                        ByVal ParamArray aParametro As Object()) As DataSet
        'Cria o command
        Using cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            cmd.Connection = cn
            Return GetDataSet(cmd, strSql, aParametro)
        End Using
    End Function
    Public Overloads Shared Function GetDataSet(ByRef cmd As OleDb.OleDbCommand, _
                                        ByVal strSql As String, _
                                        ByVal ParamArray aParametro As Object()) As DataSet
        cmd.CommandType = CommandType.Text
        cmd.CommandText = strSql

        'Carregando os parameters do comando
        If (aParametro.Length > 0) Then
            AdicionarParametros(cmd, aParametro)
        End If
        Return GetDataSet(cmd)

    End Function
    Public Overloads Shared Function GetDataSet(ByRef cmd As OleDb.OleDbCommand) As DataSet
        Dim ds As DataSet = New DataSet()
        Try

            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(ds)
        Catch ex As Exception
            ' Unlike GetDataTable, a failure still returns the new DataSet, possibly with no
            ' tables, so callers cannot use Nothing to detect an error.
            MessageBox.Show(ex.Message, "OperDados.GetDataSet 2")
        End Try
        Return ds
    End Function
#End Region

#Region " DATAREADER "
    ''' <summary>
    ''' Forwards to the command overload on a temporary command. That overload catches its own
    ''' errors, so this catch handles only failures in setting up the command.
    ''' </summary>
    Public Overloads Shared Function GetDataReader(ByRef cn As OleDb.OleDbConnection, _
                                           ByVal strSql As String, _
                                           ByVal ParamArray aParametro As Object()) As OleDb.OleDbDataReader
        Dim dr As OleDb.OleDbDataReader = Nothing
        Using cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            Try
                cmd.Connection = cn
                Return GetDataReader(cmd, strSql, aParametro)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "OperDados.GetDataReader 1")
            End Try
        End Using
        Return dr

    End Function
    Public Overloads Shared Function GetDataReader(ByRef cmd As OleDb.OleDbCommand, _
                                           ByVal strSql As String, _
                                           ByVal ParamArray aParametro As Object()) As OleDb.OleDbDataReader
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            cmd.CommandType = CommandType.Text
            cmd.CommandText = strSql

            'Carregando os parameters do comando
            If (aParametro.Length > 0) Then
                AdicionarParametros(cmd, aParametro)
            End If

            ' ExecuteReader does not open the connection the way Fill does, so cn must already be
            ' open; if it is not, the error is shown and Nothing is returned. The open reader
            ' keeps the connection busy until the caller closes it.
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "OperDados.GetDataReader 2")
        End Try
        Return dr
    End Function
#End Region

#Region " DATASOURCE "
    ''' <summary>
    ''' Builds the key array one slot per name, in order, so {"A","B"} gives a two-column key with A
    ''' then B. A Nothing array leaves the key unchanged. An empty array leaves primaryKey as
    ''' Nothing, which clears any existing key. Any exception ends the method without a message.
    ''' </summary>
    Public Shared Sub DefinePrimaryKey(ByRef dt As DataTable, ByVal oPrimaryKey() As Object)
        Try
            If (Not oPrimaryKey Is Nothing) Then
                Dim primaryKey() As DataColumn = Nothing
                Dim cont As Integer = 0
                Dim oPrimary As Object
                For Each oPrimary In oPrimaryKey
                    ReDim Preserve primaryKey(cont)
                    primaryKey(cont) = dt.Columns(oPrimary.ToString)
                    cont += 1

                Next
                dt.PrimaryKey = primaryKey
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " PROCESSOS "
    ''' <summary>
    ''' Returns the highest value of CampoCodigo plus one, as text, e.g. MAX = 41 gives "42". An
    ''' empty table gives a null MAX, which is not converted, so cod stays 0 and the result
    ''' is "1". Any other failure also returns "1".
    ''' </summary>
    Public Shared Function ProximoCodigo(ByVal cn As OleDb.OleDbConnection, ByVal Tabela As String, ByVal CampoCodigo As String) As String
        Dim cod As Integer = 0
        Dim stateConexao As ConnectionState
        ' The state is read before anything is opened so that Finally closes only a connection
        ' this method opened itself. If reading State throws, the state is treated as Closed.
        Try
            stateConexao = cn.State
        Catch ex As Exception
            stateConexao = ConnectionState.Closed
        End Try
        Try
            If (cn Is Nothing OrElse cn.State <> ConnectionState.Open) Then
                cn.Open()
            End If

            ' The table and column names are formatted straight into the text. For example,
            ' ("Clientes", "Codigo") gives SELECT MAX(Codigo) FROM Clientes, so both must be
            ' identifiers the provider accepts.
            Dim sql As String = String.Format("SELECT MAX({0}) FROM {1}", CampoCodigo, Tabela)
            Using cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql, cn)
                Dim dataReader As OleDb.OleDbDataReader = cmd.ExecuteReader()

                If Not (dataReader.IsClosed) AndAlso dataReader.Read AndAlso Not dataReader.IsDBNull(0) Then
                    ' CInt must accept the maximum. A value that is not numeric or does not fit an
                    ' Integer throws, is caught, and gives "1".
                    cod = CInt(dataReader(0))
                End If
                If Not (dataReader.IsClosed) Then
                    dataReader.Close()
                End If
                dataReader = Nothing
            End Using
        Catch ex As Exception
            cod = 0
        Finally
            If stateConexao <> ConnectionState.Open Then
                cn.Close()
            End If
        End Try
        ' The increment comes after the Try, so the found path and the failure path both add one.
        cod += 1
        Return cod.ToString
    End Function
#End Region

#Region " VERIFICAÇÃO DE DADOS "
    Public Overloads Shared Function RegistroExiste(ByVal strSql As String, _
                                                    Optional ByRef Retorno As Object = Nothing, _
                                                    Optional ByRef cn As OleDb.OleDbConnection = Nothing) As Boolean

        ' oldState stays Closed when the method has to open the connection itself, so the check
        ' after the query closes only what was opened here. A connection that the caller passed in
        ' open stays open.
        Dim oldState As ConnectionState = ConnectionState.Closed
        Retorno = Nothing
        If (cn Is Nothing OrElse cn.State <> ConnectionState.Open) Then
            ' A missing or closed connection is handed to Conexao.AbreConexaoBancoDados. A False
            ' result ends the method with False and Retorno set to Nothing.
            If (Not Conexao.AbreConexaoBancoDados(cn, True, Nothing)) Then
                Return False
            End If
        Else
            oldState = cn.State
        End If

        Using cmd As OleDb.OleDbCommand = cn.CreateCommand()
            Try
                cmd.CommandType = CommandType.Text
                cmd.CommandText = strSql
                ' ExecuteScalar gives Nothing when no row comes back and DBNull when the first
                ' value is null. DBNull becomes 0, so a matching row with a null value still
                ' counts as existing, while "WHERE Id = 5" with no such row returns False.
                Retorno = cmd.ExecuteScalar()
                If (Retorno Is DBNull.Value) Then
                    Retorno = 0
                End If
            Catch ex As Exception
                ' Err.Number 91 is Visual Basic's object-variable-not-set error and is suppressed.
                ' Other errors show their number and message, and all of them return False.
                If (Err.Number <> 91) Then
                    MessageBox.Show(Err.Number & "   " & ex.Message)
                End If
                Retorno = Nothing
            End Try
        End Using
        If (oldState <> ConnectionState.Open AndAlso cn.State = ConnectionState.Open) Then
            cn.Close()
        End If

        Return Not (Retorno Is Nothing)
    End Function

    ''' <summary>
    ''' The command form neither opens nor closes the connection, shows no message and keeps DBNull
    ''' as is. DBNull is not Nothing, so a null first value still returns True.
    ''' </summary>
    Public Overloads Shared Function RegistroExiste(ByRef cmd As OleDb.OleDbCommand, _
                                                    ByVal strSql As String, _
                                                    Optional ByRef Retorno As Object = Nothing) As Boolean

        Try

            cmd.CommandType = CommandType.Text
            cmd.CommandText = strSql
            Retorno = cmd.ExecuteScalar()

        Catch ex As Exception
            Retorno = Nothing
        End Try

        Return Not (Retorno Is Nothing)
    End Function


    Public Overloads Shared Function GetFirstColumn(ByRef cmd As OleDb.OleDbCommand, _
                                                    ByVal strSql As String, _
                                                    ByVal RetornoSeDBNull As Object, _
                                                    ByVal ParamArray aParametro() As Object) As Object

        Dim valor As Object = RetornoSeDBNull

        Try

            cmd.CommandType = CommandType.Text
            cmd.CommandText = strSql

            'Carregando os parameters do comando
            If (aParametro.Length > 0) Then
                AdicionarParametros(cmd, aParametro)
            End If

            valor = cmd.ExecuteScalar()
            ' Nothing (no rows) and DBNull (null value) are turned into an exception, so one catch
            ' substitutes RetornoSeDBNull for no rows, a null value and any failure alike. For
            ' example, SELECT MAX(x) on an empty table with default 0 returns 0.
            If (valor Is Nothing OrElse valor Is DBNull.Value) Then
                Throw New System.Exception
            End If

        Catch ex As Exception
            valor = RetornoSeDBNull
        End Try

        Return valor
    End Function

    Public Overloads Shared Function GetFirstColumn(ByRef cn As OleDb.OleDbConnection, _
                                                    ByVal strSql As String, _
                                                    ByVal RetornoSeDBNull As Object, _
                                                    ByVal ParamArray aParametro() As Object) As Object


        Dim valor As Object = RetornoSeDBNull

        Try

            ' If cn is Nothing, CreateCommand throws and the default is returned. The command
            ' overload catches everything else itself, so the outer catch covers only command
            ' creation.
            Using cmd As OleDb.OleDbCommand = cn.CreateCommand()
                valor = GetFirstColumn(cmd, _
                                       strSql, _
                                       RetornoSeDBNull, _
                                       aParametro)
                Return valor
            End Using


        Catch ex As Exception
        End Try

        Return valor

    End Function
#End Region

#Region " DATATABLE "
    Public Overloads Shared Function FindInPrimaryKeyColumn(ByRef dt As DataTable, _
                                                            ByVal pkValue As Object) As Integer
        ' Wraps the single value in a one-element array so that it matches a one-column primary
        ' key.
        Dim keys() As Object = New Object(0) {}
        keys(0) = pkValue
        Return FindInPrimaryKeyColumn(dt, keys)
    End Function
    Public Overloads Shared Function FindInPrimaryKeyColumn(ByRef dt As DataTable, _
                                                            ByVal pkKeys() As Object) As Integer
        Try
            ' Rows.Find needs a primary key on dt, which DefinePrimaryKey can set. Without a key,
            ' or when the value count does not match the key columns, it throws, and the caller
            ' gets -1, the same as not found.
            Dim dr As DataRow = dt.Rows.Find(pkKeys)

            If Not (dr Is Nothing) Then
                ' The result is the row's position in dt.Rows, which can differ from its position
                ' in a sorted or filtered view.
                Return dt.Rows.IndexOf(dr)
            End If

            Return -1

        Catch ex As Exception
            Return -1
        End Try

    End Function

    Public Overloads Shared Function GetDataView(ByVal table As DataTable, _
                                                 ByVal filterExpression As String, _
                                                 Optional ByVal sSort As String = "", _
                                                 Optional ByVal sRowState As DataViewRowState = DataViewRowState.CurrentRows) As DataView
        Dim dvComum As DataView = Nothing
        Try
            ' Works on the table's shared DefaultView, not a new view. Filter, sort and row-state
            ' settings therefore affect every control bound to that view and remain after the
            ' call.
            dvComum = table.DefaultView
            ' Settings are applied in this order. An invalid filter or sort throws after the
            ' earlier settings are in place, and the view is returned with them.
            dvComum.RowStateFilter = sRowState
            dvComum.RowFilter = filterExpression
            dvComum.Sort = sSort
        Catch ex As Exception
        End Try

        Return dvComum
    End Function
    Public Shared Function GetRowsByFilter(ByVal table As DataTable, _
                                           ByVal filterExpression As String, _
                                           Optional ByVal sSort As String = "", _
                                           Optional ByVal sRowState As DataViewRowState = DataViewRowState.CurrentRows) As DataRow()
        Dim drsResult() As DataRow = Nothing
        Try
            ' Select returns the matching rows as an array in sSort order. An empty filter returns
            ' every row in the chosen states, while an invalid expression leaves the result as
            ' Nothing rather than an empty array.
            drsResult = table.Select(filterExpression, sSort, sRowState)
        Catch ex As Exception
        End Try

        Return drsResult
    End Function
#End Region

#Region " EXECUTE SQL "
    Public Overloads Shared Function ExecutaSQL(ByRef cn As OleDb.OleDbConnection, ByVal strSql As String, ByVal ParamArray aParametro() As Object) As Integer
        Using cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            cmd.Connection = cn
            Return ExecutaSQL(cmd, strSql, aParametro)
        End Using
    End Function

    Public Overloads Shared Function ExecutaSQL(ByRef cmd As OleDb.OleDbCommand, ByVal strSql As String, ByVal ParamArray aParametro() As Object) As Integer
        Dim ret As Integer = 0
        Try
            cmd.CommandType = CommandType.Text
            cmd.CommandText = strSql

            'Carregando os parameters do comando
            If (aParametro.Length > 0) Then
                AdicionarParametros(cmd, aParametro)
            End If

            ' ExecuteNonQuery returns the affected row count for INSERT, UPDATE and DELETE. On
            ' failure the method returns 0, so 0 can mean either no rows matched or an error that
            ' was shown.
            ret = cmd.ExecuteNonQuery

        Catch ex As Exception
            MessageBox.Show(ex.Message & " -> " & strSql, "Oper_Dados.ExecutaSql 1")
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Adds no parameters and can suppress the message. Any parameters already attached to cmd are
    ''' still sent with the new text.
    ''' </summary>
    Public Overloads Shared Function ExecutaSQL(ByRef cmd As OleDb.OleDbCommand, _
                                                ByVal strSql As String, _
                                                Optional ByVal bShowMensagemErro As Boolean = True) As Integer
        Dim ret As Integer = 0
        Try
            cmd.CommandType = CommandType.Text
            cmd.CommandText = strSql
            ret = cmd.ExecuteNonQuery
        Catch ex As Exception
            If (bShowMensagemErro) Then
                MessageBox.Show(ex.Message & " -> " & strSql, "Oper_Dados.ExecutaSql 2")
            End If
        End Try
        Return ret
    End Function

#End Region

#Region " PARAMETERS "
    'Método para adicionar parametros para o Command 
    Private Overloads Shared Sub AdicionarParametros(ByRef cmd As OleDb.OleDbCommand, _
                                                     ByVal ParamArray aParametro() As Object)

        Try
            Dim i As Integer
            If (aParametro.Length > 0) Then
                ' Reads the array as pairs: even positions hold names, the next position holds the
                ' value. For example, ("@id", 5, "@nome", "Ana") adds two parameters. A pair with
                ' a Nothing name is skipped. An odd count makes i + 1 run past the end; the error
                ' is shown, and parameters added before it stay.
                For i = 0 To UBound(aParametro) Step 2
                    If (Not aParametro(i) Is Nothing) Then
                        ' OleDbCommand with text commands binds parameters by position, not by
                        ' name, so the pairs must follow the order of the ? placeholders in
                        ' strSql.
                        AddParametro(cmd, _
                                     aParametro(i).ToString, _
                                     aParametro(i + 1))
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "OperDados.AdicionarParametros")
        End Try

    End Sub

    Private Shared Sub AddParametro(ByRef cmd As OleDb.OleDbCommand, _
                                    ByVal nome As String, _
                                    ByVal valor As Object)
        Try

            Dim tipo As DbType = DbType.Object
            Dim tamanho As Integer = 0

            ' Type and size are chosen from the runtime type of the value. A Decimal is sent as
            ' Currency, and a String's size is left at 0 so it follows the value. Any other type, including
            ' Nothing, goes as Object with size 0.
            If (TypeOf (valor) Is Int32) Then
                tipo = DbType.Int32
                tamanho = 4
            ElseIf (TypeOf (valor) Is DateTime) Then
                tipo = DbType.DateTime
                tamanho = 8
            ElseIf (TypeOf (valor) Is Decimal) Then
                tipo = DbType.Currency
                tamanho = 8
            ElseIf (TypeOf (valor) Is String) Then
                tipo = DbType.String
                tamanho = 0
            ElseIf (TypeOf (valor) Is Single) Then
                tipo = DbType.Single
                tamanho = 4
            ElseIf (TypeOf (valor) Is Boolean) Then
                tipo = DbType.Boolean
                tamanho = 1
            ElseIf (TypeOf (valor) Is Double) Then
                tipo = DbType.Double
                tamanho = 8
            ElseIf (TypeOf (valor) Is Int16) Then
                tipo = DbType.Int16
                tamanho = 2
            ElseIf (TypeOf (valor) Is Int64) Then
                tipo = DbType.Int64
                tamanho = 8
            ElseIf (TypeOf (valor) Is Byte) Then
                tipo = DbType.Byte
                tamanho = 1
            Else
                tipo = DbType.Object
                tamanho = 0
            End If

            CriarParametro(cmd, _
                           nome, _
                           tipo, _
                           tamanho, _
                           valor)

        Catch ex As Exception
            ' Se ocorreu alguma exceção, possivelmente é porque o tipo de dado do 
            ' parametro não é um tipo referenciado... 
            cmd.Parameters.AddWithValue(nome, valor)
        End Try

    End Sub

    Public Shared Function CriarParametro(ByRef cmd As OleDb.OleDbCommand, _
                                          ByVal ColunaFonte As String, _
                                          ByVal Tipo As DbType, _
                                          ByVal Tamanho As Integer, _
                                          Optional ByVal Valor As Object = Nothing, _
                                          Optional ByVal NomeParametro As String = Nothing) As OleDb.OleDbParameter

        Dim param As OleDb.OleDbParameter = Nothing
        Try
            ' Without an explicit name, a leading @ is added when the source column lacks one, so
            ' "Codigo" becomes "@Codigo" and "@Codigo" stays as it is. On any error the message is
            ' shown and Nothing is returned.
            If (NomeParametro Is Nothing AndAlso Not ColunaFonte.Substring(0, 1).Equals("@")) Then
                NomeParametro = "@" & ColunaFonte
            ElseIf (NomeParametro Is Nothing) Then
                NomeParametro = ColunaFonte
            End If

            param = cmd.CreateParameter
            param.ParameterName = NomeParametro
            ' SourceColumn lets a DataAdapter fill this parameter from the matching column when
            ' the command is used for updates. Direct execution uses Value.
            param.SourceColumn = ColunaFonte
            param.DbType = Tipo
            param.Size = Tamanho
            param.Value = Valor

            cmd.Parameters.Add(param)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "OperDados.CriarParametros")
        End Try

        Return param
    End Function

    Public Shared Sub AtribuiValorParametro(ByRef cmd As OleDb.OleDbCommand, ByVal nomeParametro As String, ByVal valorParametro As Object)
        For Each param As OleDb.OleDbParameter In cmd.Parameters
            If (param.ParameterName.Equals(nomeParametro)) Then
                param.Value = valorParametro
            End If
        Next
    End Sub
#End Region
End Class
