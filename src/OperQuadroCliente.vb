''' <summary>
''' Keeps the Contas table in step with client records. AbreContaCliente gives a client an active
''' account row under its own id in one of three ways: it reuses the row already keyed by that id,
''' renumbers the first unused deactivated row above 200000, or inserts a new row. Each of these
''' ends in AlteraRegistro, which fills and saves that single row. RenovaDadosClientes refreshes
''' code, names and service rate of active accounts above 200000 from Clientes in one UPDATE.
''' </summary>
Public Class OperQuadroCliente

    Public Shared Sub AbreContaCliente(ByRef cn As OleDb.OleDbConnection, _
        ByVal Id_Cliente As Integer, ByVal CodigoCliente As String, _
        ByVal Cliente As String, ByVal TaxaServico As Single)

        Try
            Dim sSQL As String
            Dim dt As DataTable

            ' The connection is opened here and closed in Finally, so it must arrive closed and
            ' always leaves closed; an already open one makes Open throw, which ends in the
            ' message box.
            cn.Open()

            'verifica se já existe o cliente
            sSQL = "SELECT Id_Conta, CodigoCliente, Nome, Ocupante, " & _
                    "TaxaServico, Desativada FROM Contas " & _
                    "WHERE Id_Conta = @Id_Cliente"
            dt = Oper_Dados.GetDataTable(cn, sSQL, "@Id_Cliente", Id_Cliente)

            If dt.Rows.Count = 0 Then
                'não existe o cliente na tabela de contas,vou localizar o primeiro desativado
                dt.Clear()
                ' A reusable row must be deactivated, above 200000 and absent from both
                ' ComandaFechada and Faturamento, so renumbering it cannot move rows those tables
                ' point at.
                sSQL = String.Format("SELECT TOP 1 Id_Conta, CodigoCliente, Nome, " & _
                                    "Ocupante, TaxaServico, Desativada FROM Contas " & _
                                    "WHERE Desativada AND Id_Conta > {0} " & _
                                    "AND Id_Conta NOT IN " & _
                                    "(Select Distinct Id_Conta From ComandaFechada) " & _
                                    "AND Id_Conta NOT IN " & _
                                    "(Select Distinct Id_Conta From Faturamento)", 200000)
                dt = Oper_Dados.GetDataTable(cn, sSQL)
                If dt.Rows.Count = 0 Then
                    'não tem nenhum cliente desativado e nessa fila
                    'está ok aqui   
                    dt.Rows.Add(dt.NewRow)
                    AlteraRegistro(cn, dt, Id_Cliente, CodigoCliente, Cliente, TaxaServico)
                Else
                    'vou alterar o código dele para o código do cliente
                    sSQL = "UPDATE Contas SET Id_Conta = @Id_Cliente " & _
                            "WHERE Id_Conta = @Id_Conta"
                    ' The row is renumbered in the database first, while dt still holds the old
                    ' Id_Conta until AlteraRegistro overwrites it with Id_Cliente.
                    Oper_Dados.ExecutaSQL(cn, sSQL, _
                                    "@Id_Cliente", Id_Cliente, _
                                    "@Id_Conta", dt.Rows(0).Item("Id_Conta"))
                    AlteraRegistro(cn, dt, Id_Cliente, CodigoCliente, Cliente, TaxaServico)
                End If
            Else
                'caso encontre o cliente na tabela de contas,
                'está ok aqui
                AlteraRegistro(cn, dt, Id_Cliente, CodigoCliente, Cliente, TaxaServico)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "AbreContaCliente")
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the first row of dt and saves the table to Contas with Id_Conta as the only field
    ''' in sCampo; each caller guarantees dt has a row. A 30-character name fills Nome with its
    ''' first 25 characters and Ocupante whole, since Left returns shorter strings unchanged.
    ''' </summary>
    Private Shared Sub AlteraRegistro(ByRef cn As OleDb.OleDbConnection, _
            ByRef dt As DataTable, ByVal Id_Cliente As Integer, _
            ByVal CodigoCliente As String, ByVal Cliente As String, _
            ByVal TaxaServico As Single)

        Dim sCampo() As String

        With dt.Rows(0)
            .Item("Id_Conta") = Id_Cliente
            .Item("CodigoCliente") = CodigoCliente
            .Item("Nome") = Left(Cliente, 25)
            .Item("Ocupante") = Left(Cliente, 40)
            .Item("TaxaServico") = TaxaServico
            ' Clearing Desativada is what makes a reused deactivated row active again.
            .Item("Desativada") = False
        End With

        sCampo = New String() {"Id_Conta"}
        SalvaDados.SalvaDataTable(cn, dt, "Contas", Nothing, sCampo, Nothing)
    End Sub

    Public Shared Sub RenovaDadosClientes(ByRef cn As OleDb.OleDbConnection)

        Dim sSQL As String

        ' Uses cn as given, without opening or closing it, and touches only active accounts above
        ' 200000 that join to a Clientes row, applying the same 25 and 40 character cuts as
        ' AlteraRegistro.
        sSQL = String.Format("UPDATE Contas AS co INNER JOIN " & _
            "Clientes AS cl ON co.Id_Conta = cl.Id_Cliente " & _
            "SET co.CodigoCliente = cl.Codigo, co.Nome = LEFT(cl.Nome, 25), " & _
            "co.Ocupante = LEFT(cl.Nome, 40), co.TaxaServico = cl.TaxaServico " & _
            "WHERE (Desativada = 0 AND Id_Conta > {0})", 200000)
        Oper_Dados.ExecutaSQL(cn, sSQL)
    End Sub

End Class
