''' <summary>
''' Looks up one row of the Clientes table, by its Codigo or by its Id_Cliente, and keeps the found
''' values in private fields exposed through read-only properties. Both ClienteExiste overloads open
''' a connection through Conexao.AbreConexaoBancoDados, fill a DataTable with
''' Oper_Dados.GetDataTable and close the connection in a Finally block. The fields hold whatever
''' the last call left, so the properties must be read after a lookup on the same instance. A lookup
''' that finds no row resets only the name and the id.
''' </summary>
Public Class LerCliente
    ''' <summary>
    ''' -1 means no client is loaded; a lookup that finds no row sets it back to -1.
    ''' </summary>
    Private _id_cliente As Integer = -1
    Private _codigocliente As String = String.Empty
    Private _nomecliente As String = String.Empty
    Private _taxaservico As Single = 0
    Private _taxaentrega As Decimal = 0

    ReadOnly Property Id_Cliente() As Integer
        Get
            Return _id_cliente
        End Get
    End Property

    ReadOnly Property CodigoCliente() As String
        Get
            Return _codigocliente
        End Get
    End Property

    ReadOnly Property NomeCliente() As String
        Get
            Return _nomecliente
        End Get
    End Property

    ReadOnly Property TaxaServico() As Single
        Get
            Return _taxaservico
        End Get
    End Property

    ReadOnly Property TaxaEntrega() As Decimal
        Get
            Return _taxaentrega
        End Get
    End Property

    ''' <summary>
    ''' Returns True only when the query yields a row; if the connection can't be opened it returns
    ''' False and leaves every field as it was.
    ''' </summary>
    Overloads Function ClienteExiste(ByVal Codigo As String) As Boolean
        ClienteExiste = False
        Dim cn As System.Data.OleDb.OleDbConnection = Nothing
        If Conexao.AbreConexaoBancoDados(cn) Then
            Try
                Dim dt As System.Data.DataTable
                Dim sqlCmd As String = "SELECT Id_Cliente, Codigo, Nome, TaxaServico, TaxaEntrega FROM Clientes WHERE Codigo = @Codigo"
                Try
                    Using cmd As New OleDb.OleDbCommand
                        cmd.Connection = cn
                        cmd.CommandType = CommandType.Text
                        cmd.CommandText = sqlCmd
                        cmd.Parameters.AddWithValue("@Codigo", Codigo)
                        dt = Oper_Dados.GetDataTable(cmd)
                    End Using

                    If dt.Rows.Count > 0 Then
                        ' If several rows share the code, only the first row returned is used.
                        With dt.Rows(0)
                            _nomecliente = .Item("Nome").ToString
                            _codigocliente = .Item("Codigo").ToString
                            _id_cliente = Converte.CToInt(.Item("Id_Cliente"), 0)
                            _taxaservico = Converte.CToSng(.Item("TaxaServico"))
                            _taxaentrega = Converte.CToDec(.Item("TaxaEntrega"))
                        End With
                        ClienteExiste = True
                    Else
                        ' On a miss the name holds a not-registered message rather than being
                        ' empty, while CodigoCliente, TaxaServico and TaxaEntrega keep the
                        ' previous lookup's values.
                        _nomecliente = My.Resources.F22_MSG_CLIENTE_NAO_CADASTRADO
                        _id_cliente = -1
                    End If

                    dt.Dispose()
                Catch ex As Exception
                    ' Errors are shown and swallowed, so the result stays False and any fields
                    ' assigned before the failure keep their new values.
                    MessageBox.Show(ex.Message, "ClienteExiste 1")
                End Try

            Finally
                ' Runs on every path once the connection is open, including after the error box.
                cn.Close()
            End Try
        End If
    End Function

    ''' <summary>
    ''' Same steps as the Codigo overload, but the row is matched on Id_Cliente.
    ''' </summary>
    Overloads Function ClienteExiste(ByVal Id_Cliente As Integer) As Boolean
        ClienteExiste = False
        Dim cn As System.Data.OleDb.OleDbConnection = Nothing
        If Conexao.AbreConexaoBancoDados(cn) Then
            Try
                Dim dt As System.Data.DataTable
                Dim sqlCmd As String = "SELECT Id_Cliente, Codigo, Nome, TaxaServico, TaxaEntrega FROM Clientes WHERE Id_Cliente = @Id_Cliente"
                Try
                    Using cmd As New OleDb.OleDbCommand
                        cmd.Connection = cn
                        cmd.CommandType = CommandType.Text
                        cmd.CommandText = sqlCmd
                        cmd.Parameters.AddWithValue("@Id_Cliente", Id_Cliente)
                        dt = Oper_Dados.GetDataTable(cmd)
                    End Using

                    If dt.Rows.Count > 0 Then
                        With dt.Rows(0)
                            _nomecliente = .Item("Nome").ToString
                            _codigocliente = .Item("Codigo").ToString
                            _id_cliente = Converte.CToInt(.Item("Id_Cliente"), 0)
                            _taxaservico = Converte.CToSng(.Item("TaxaServico"))
                            _taxaentrega = Converte.CToDec(.Item("TaxaEntrega"))
                        End With
                        ClienteExiste = True
                    Else
                        _nomecliente = My.Resources.F22_MSG_CLIENTE_NAO_CADASTRADO
                        _id_cliente = -1
                    End If

                    dt.Dispose()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "ClienteExiste 2")
                End Try

            Finally
                cn.Close()
            End Try
        End If
    End Function

End Class
