''' <summary>
''' Builds parameterized INSERT, UPDATE or DELETE text from a DataTable's columns. Each parameter
''' gets a SourceColumn, so its value can be read from the row column of that name.
''' </summary>
Public Class GeraComandoOleDB
    ''' <summary>Gera comando com base na conexao e DataTable</summary>
    ''' <param name="cn">Conexao com banco de dados</param>
    ''' <param name="dt">DataTable que contera as linhas do comando</param>
    ''' <param name="Tabela">Nome da tabela que sera manipulada (inserir, atualizar ou excluir)</param>
    ''' <param name="Tipo">0-Insert Into|1-Update|2-Delete </param>
    ''' <param name="oPrimaryKey">Array opcional de colunas da chave primaria caso a chave nao estiver definida no DataTable</param>
    ''' <param name="oPrmKeyAux">Array com colunas Int(Ordinal) ou String(ColumnName)</param>
    Public Overloads Shared Function ComandBuilder(ByRef cn As System.Data.OleDb.OleDbConnection, _
                                                     ByVal dt As DataTable, _
                                                     ByVal Tabela As String, _
                                                     ByVal Tipo As Integer, _
                                                     Optional ByVal oPrimaryKey() As Object = Nothing, _
                                                     Optional ByVal oPrmKeyAux() As Object = Nothing) As System.Data.OleDb.OleDbCommand
        Dim cmd As System.Data.OleDb.OleDbCommand = cn.CreateCommand
        Return ComandBuilder(cmd, dt, Tabela, Tipo, oPrimaryKey, oPrmKeyAux)
    End Function

    ''' <summary>Gera Comando com base no comando e DataTable</summary>
    ''' <param name="cmd">Comando que sera populado</param>
    ''' <param name="dt">DataTable que contera as linhas do comando</param>
    ''' <param name="Tabela">Nome da tabela que sera manipulada (inserir, atualizar ou excluir)</param>
    ''' <param name="Tipo">0-Insert Into|1-Update|2-Delete </param>
    ''' <param name="oPrimaryKey">Array opcional de colunas da chave primaria caso a chave nao estiver definida no DataTable</param>
    ''' <param name="oPrmKeyAux">Array com colunas Int(Ordinal) ou String(ColumnName)</param>
    Public Overloads Shared Function ComandBuilder(ByRef cmd As System.Data.OleDb.OleDbCommand, _
                                                     ByVal dt As DataTable, _
                                                     ByVal Tabela As String, _
                                                     ByVal Tipo As Integer, _
                                                     Optional ByVal oPrimaryKey() As Object = Nothing, _
                                                     Optional ByVal oPrmKeyAux() As Object = Nothing) As System.Data.OleDb.OleDbCommand
        Dim dc As DataColumn
        Dim x As Integer
        ' Only UPDATE and DELETE use a key. When none is passed, the key is taken from
        ' dt.PrimaryKey as column names. If dt has no primary key either, the array stays Nothing
        ' and the command text is not built.
        If (Tipo = 1) Or (Tipo = 2) Then
            If IsNothing(oPrimaryKey) Then
                x = 0
                For Each dc In dt.PrimaryKey
                    ReDim Preserve oPrimaryKey(x)
                    oPrimaryKey(x) = dc.ColumnName
                    x += 1
                Next
            End If
        End If
        Try
            Dim str As String = String.Empty
            If ((Tipo = 1) Or (Tipo = 2)) AndAlso IsNothing(oPrimaryKey) Then Throw New InvalidOperationException("Tabela sem chave primaria definida para atualizar ou excluir.")
            Select Case Tipo
                Case 0
                    Dim filds As String = String.Empty
                    Dim params As String = String.Empty
                    For Each dColumn As DataColumn In dt.Columns
                        'Caso esteja fora do Não Incluir é adicionada ao comando
                        If IncluirColuna(dColumn, oPrmKeyAux) Then
                            filds &= dColumn.ColumnName & ","
                            params &= "@" & dColumn.ColumnName & ","
                            AddParametro(cmd, dColumn)
                        End If
                    Next
                    ' Drops the trailing comma. With no included column the string is empty, so
                    ' Substring throws and the catch below leaves CommandText unset.
                    filds = filds.Substring(0, filds.Length - 1)
                    params = params.Substring(0, params.Length - 1)
                    ' E.g. columns Id, Nome with exclusion {"Id"} give "INSERT INTO T (Nome)
                    ' VALUES (@Nome)". Table and column names go into the text as they are; only
                    ' values travel as parameters.
                    str = String.Format("INSERT INTO {0} ({1}) VALUES ({2})", Tabela, filds, params)
                Case 1
                    str = String.Format("UPDATE {0} SET ", Tabela)
                    For Each dColumn As DataColumn In dt.Columns                        'Caso esteja fora do Não Incluir é adicionada ao comando
                        If IncluirColuna(dColumn, oPrmKeyAux) Then
                            str &= dColumn.ColumnName & "=@" & dColumn.ColumnName & ","
                            ' OleDb binds parameters by position, not by name. The SET parameters
                            ' must be added in the order they appear in the text, and before the
                            ' WHERE ones.
                            AddParametro(cmd, dColumn)
                        End If
                    Next
                    str = str.Substring(0, str.Length - 1)
                    str &= GeraStringWhere(cmd, dt, oPrimaryKey, oPrmKeyAux)
                Case 2
                    str = String.Format("DELETE FROM {0}", Tabela)
                    str &= GeraStringWhere(cmd, dt, oPrimaryKey, oPrmKeyAux)
            End Select
            cmd.CommandType = CommandType.Text
            cmd.CommandText = str
        Catch ex As Exception
            ' The error is only shown. cmd is still returned, possibly with some parameters added
            ' and no command text.
            MessageBox.Show(ex.Message, "GeraComandoOleDB.ComandBuilder")
        End Try

        Return cmd
    End Function

    ''' <summary>Gera StringWhere caso esteja definida uma chave primaria para a tabela</summary>
    Private Overloads Shared Function GeraStringWhere(ByRef cmd As System.Data.OleDb.OleDbCommand, _
                                                      ByRef dt As DataTable, _
                                                      ByRef oPrmKey() As Object, _
                                                      ByRef oAuxPK() As Object) As String

        ' Returns an empty string when there is no key, so the command gets no WHERE clause.
        GeraStringWhere = "" : Dim colChave As DataColumn = Nothing
        If Not (IsNothing(oPrmKey)) Then
            Try 'Variavel que indica qual o item e Objecto de Auxiliar
                Dim x = 0
                GeraStringWhere = " WHERE "
                'Separa Colunas da chave primaria e montra Where para comando
                For Each o In oPrmKey
                    ' Nothing entries are skipped without advancing x, so aux entries line up only
                    ' with the non-Nothing keys.
                    If IsNothing(o) Then Continue For
                    'caso seja o primeiro inclui o where
                    If Not ("" & GeraStringWhere).Equals(" WHERE ") Then GeraStringWhere &= " AND "
                    'Seleciona Coluna conforme array
                    If TypeOf (o) Is Integer Then
                        ' An Integer is a column ordinal and anything else is a column name. An
                        ' unknown name yields Nothing, and reading its ColumnName throws into the
                        ' catch.
                        GeraStringWhere &= dt.Columns(CInt(o)).ColumnName & "=@"
                        'Verifica se miou Coluna Auxiliar 
                        If IsNothing(oAuxPK) OrElse x >= oAuxPK.Length Then colChave = dt.Columns(CInt(o)) Else colChave = ColunaAuxiliar(dt, oAuxPK, x)
                    Else
                        GeraStringWhere &= dt.Columns(o.ToString()).ColumnName & "=@"
                        'Verifica se miou Coluna Auxiliar 
                        If IsNothing(oAuxPK) OrElse x > oAuxPK.Length - 1 Then colChave = dt.Columns(o.ToString()) Else colChave = ColunaAuxiliar(dt, oAuxPK, x)
                    End If
                    ' The compared column is the key column. The parameter name and SourceColumn
                    ' come from the aux column at the same position when one exists. E.g. key "Id"
                    ' with aux {"Cod"} gives "Id=@Cod", with the value read from column Cod.
                    GeraStringWhere &= CStr(colChave.ColumnName)
                    'Adiciona Parametro conforme Auxiliar
                    AddParametro(cmd, colChave)
                    'Inclemento da variavel auxiliar
                    x += 1
                Next
            Catch ex As Exception
                ' On error the text built so far is returned.
                MessageBox.Show(ex.Message, "GeraComandoOleDB.GeraStringWhere")
            End Try
        End If
    End Function

    ''' <summary>
    ''' Resolves the aux entry at position n as an ordinal (Integer) or a name. Any failure returns
    ''' Nothing.
    ''' </summary>
    Private Overloads Shared Function ColunaAuxiliar(ByRef dt As DataTable, ByRef oAuxPK() As Object, ByVal n As Integer) As DataColumn
        Dim colChave As DataColumn = Nothing
        Try
            If TypeOf (oAuxPK(n)) Is Integer Then
                colChave = dt.Columns(CInt(oAuxPK(n)))
                Return colChave
            End If
            colChave = dt.Columns(oAuxPK(n).ToString())
        Catch ex As Exception
        End Try
        Return colChave
    End Function

    ''' <summary>
    ''' True when the column is not in oNaoIncluir. Integer entries match the ordinal; all others
    ''' match ColumnName through ToString, so a Long 2 is compared as the name "2".
    ''' </summary>
    Private Overloads Shared Function IncluirColuna(ByVal col As DataColumn, ByVal oNaoIncluir() As Object) As Boolean
        On Error Resume Next
        'Verifica se esta fora do Array de Exessoes
        If Not IsNothing(oNaoIncluir) Then
            Dim oObj As Object
            For Each oObj In oNaoIncluir
                'verifica o Ordinal da coluna
                If TypeOf (oObj) Is Integer Then
                    If col.Ordinal = Convert.ToInt32(oObj) Then Return False
                    'varifica a Coluna por nome
                Else
                    If col.ColumnName = oObj.ToString Then Return False
                End If
            Next
        End If
        Return True
    End Function

    ''' <summary>Adiciona parametros ao Comando Builder</summary>
    Public Overloads Shared Sub AddParametro(ByRef cmd As OleDb.OleDbCommand, ByVal col As DataColumn, _
                                             Optional ByVal valor As Object = Nothing)
        ' Any error is swallowed and the parameter is simply not added, which shifts every later
        ' positional parameter.
        Try
            Dim par As System.Data.OleDb.OleDbParameter = cmd.CreateParameter
            par.SourceColumn = col.ColumnName
            par.ParameterName = "@" & col.ColumnName
            par.DbType = GetDbType(col.DataType)
            ' Value stays Nothing unless given; SourceColumn names the row column to take it from.
            par.Value = valor
            cmd.Parameters.Add(par)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>Converte Tipo para  DbType</summary>
    Private Overloads Shared Function GetDbType(ByVal myType As Type) As DbType
        ' Decimal maps to Currency and Byte() maps to DbType.Binary. Single, Byte, Char and any
        ' other unlisted type fall back to String.
        Dim myDbType As DbType = DbType.String
        If (myType.Equals(GetType(String))) Then
            myDbType = DbType.String
        ElseIf (myType.Equals(GetType(Int32))) Then
            myDbType = DbType.Int32
        ElseIf (myType.Equals(GetType(Decimal))) Then
            myDbType = DbType.Currency
        ElseIf (myType.Equals(GetType(DateTime))) Then
            myDbType = DbType.DateTime
        ElseIf (myType.Equals(GetType(Boolean))) Then
            myDbType = DbType.Boolean
        ElseIf (myType.Equals(GetType(Int16))) Then
            myDbType = DbType.Int16
        ElseIf (myType.Equals(GetType(Int64))) Then
            myDbType = DbType.Int64
        ElseIf (myType.Equals(GetType(Double))) Then
            myDbType = DbType.Double
        ElseIf (myType.Equals(GetType(Object))) Then
            myDbType = DbType.Object
        ElseIf (myType.Equals(GetType(Byte())) Or myType.Equals(GetType(Byte()))) Then
            myDbType = DbType.Binary
        Else
            myDbType = DbType.String
        End If
        Return myDbType
    End Function

    ''' <summary>Somente cria paramaetros diferentes dos informados</summary>
    Public Overloads Shared Sub CriarDtParametros(ByRef cmd As OleDb.OleDbCommand, _
                                                  ByVal dt As DataTable, ByVal ParamArray ColunaExcessao() As String)
        ' Adds one unvalued parameter per column except those listed, matched with exact
        ' String.Equals. CommandText is not touched, so its placeholders must follow dt.Columns
        ' order.
        Dim cmdParam As System.Data.OleDb.OleDbParameter = Nothing
        Dim habilita As Boolean = True

        Try
            ' Add a parameter for each field in the schema table.
            For Each Coluna As DataColumn In dt.Columns
                habilita = True
                For Each c As String In ColunaExcessao
                    If Coluna.ColumnName.Equals(c) Then
                        habilita = False
                        Exit For
                    End If
                Next
                If habilita Then
                    cmdParam = cmd.CreateParameter
                    cmdParam.ParameterName = "@" & Coluna.ColumnName
                    cmdParam.SourceColumn = Coluna.ColumnName
                    cmdParam.DbType = GetDbType(Coluna.DataType)
                    cmd.Parameters.Add(cmdParam)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "geraComandoOleDB.CriarDtParametros")
        End Try
    End Sub

End Class
