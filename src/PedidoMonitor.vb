''' <summary>
''' Copies an order line into a separate orders database and marks its tab as sent, or flags orders
''' there as cancelled. SalvaPedidoMonitor opens its own connection with gsStrConexaoPedidos and
''' builds one Pedidos row. Only once that row is saved does it update Comanda through the caller's
''' cn_com. SalvaCancelamentoPedido opens the same database to set Cancelado, and each method closes
''' the connection it opened in Finally.
''' </summary>
Public Class PedidoMonitor


    Public Sub SalvaPedidoMonitor(ByRef cn_com As OleDb.OleDbConnection, _
        ByVal Id_Com As Integer, ByVal Id_Conta As Integer, ByVal Id_Produto As Integer, _
        ByVal Id_Local As Integer, ByVal NumeroPedido As Integer, _
        ByVal NomeLocal As String, ByVal NomeConta As String, _
        ByVal NomeGarcom As String, ByVal NomeProduto As String, _
        ByVal Quantidade As String, ByVal PrecoUnitario As Decimal, _
        ByVal Unidade As String, ByVal ObsPedido As String, _
        ByVal Data As Date)

        'conexão com o banco de dados dos pedidos do monitor
        Dim cn_ped As OleDb.OleDbConnection = Nothing

        If AbreConexaoBancoDados(cn_ped, False, gsStrConexaoPedidos) = True Then
            Dim sSQL As String = ""
            Dim dt As DataTable
            Dim bSalvarControle() As Boolean
            Dim vCampo() As String

            Try
                ' WHERE 0 is never true, so no rows come back but dt receives the Pedidos columns
                ' for the new row.
                sSQL = "SELECT * FROM Pedidos WHERE 0;"
                dt = Oper_Dados.GetDataTable(cn_ped, sSQL)

                Dim dr As DataRow
                dr = dt.NewRow

                With dr
                    .Item("Id_Local") = Id_Local
                    .Item("Descr_Local") = NomeLocal
                    .Item("Data") = Oper_Diversas.DataStr(Data, True, False, False)
                    .Item("Numero") = NumeroPedido
                    .Item("Id_Conta") = Id_Conta
                    .Item("Conta") = NomeConta
                    .Item("Garçom") = NomeGarcom
                    .Item("Id_Produto") = Id_Produto
                    .Item("produto") = NomeProduto
                    .Item("Quantidade") = Quantidade
                    .Item("PreçoUnitario") = PrecoUnitario
                    .Item("ObsPedido") = ObsPedido
                    .Item("Unidade") = Unidade
                    'objetivo foi para depois fazer o controle de sinc. qdo tiver o monitor web
                    .Item("Controle") = String.Empty
                End With
                dt.Rows.Add(dr)

                ' ReDim (2) makes three slots, 0 to 2; only slot 0 is read afterwards, as the sign
                ' that the row was saved.
                ReDim bSalvarControle(2)
                vCampo = New String() {"Id"}
                Try
                    SalvaDados.SalvaDataTable(cn_ped, dt, "Pedidos", bSalvarControle, vCampo, vCampo)
                Catch ex As Exception
                    ' SalvaDados has shown the error; the row is still unsaved for the retry below.
                End Try

                ' When slot 0 is still False after the first attempt, the row is saved once more
                ' with Unidade cut to three characters, so a five-character unit keeps its first
                ' three.
                If Not bSalvarControle(0) Then
                    'retira a letra ñ permitida na unidade da tabela de pedidos
                    dt.Rows(0).Item("Unidade") = Left(Unidade, 3)
                    SalvaDados.SalvaDataTable(cn_ped, dt, "Pedidos", bSalvarControle, vCampo, vCampo)
                End If
                dt.Dispose()
                ' If neither attempt saved the row, Exit Try skips the Comanda update and the
                ' status message, and Finally still closes cn_ped.
                If Not bSalvarControle(0) Then Exit Try

                ' cn_com is used as passed, neither opened nor closed here; PedidoPendente is
                ' cleared and the number stored only after the row reached Pedidos.
                sSQL = "UPDATE Comanda SET PedidoPendente = False, " & _
                        "NumeroPedido = @NumeroPedido " & _
                        "WHERE Id = @Id_Com"
                Oper_Dados.ExecutaSQL(cn_com, sSQL, _
                    "@NumeroPedido", NumeroPedido, "@Id_Com", Id_Com)

                ' Format 00000 pads to five digits, so order 42 shows as 00042.
                m_Inicial.MensStatusBar("Foi salvo pedido no monitor, Pedido nº " & _
                    NumeroPedido.ToString("00000"))

            Catch ex As Exception
                MessageBox.Show(ex.Message, "PedidoMonitor.SalvaPedidoMonitor")
            Finally
                cn_ped.Close()
            End Try
        End If
    End Sub

    Public Sub SalvaCancelamentoPedido(ByVal Id_Local As Integer, _
            ByVal Numero As Integer)

        'conexão com o banco de dados dos pedidos do monitor
        Dim cn_ped As OleDb.OleDbConnection = Nothing

        If AbreConexaoBancoDados(cn_ped, False, gsStrConexaoPedidos) = True Then
            Dim sSQL As String

            Try
                ' Every Pedidos row with this local and number is flagged. Errors fall into the
                ' empty Catch, and if the connection cannot be opened nothing is done.
                sSQL = "UPDATE Pedidos SET Cancelado = True " & _
                        "WHERE Id_Local = @Id_Local AND Numero = @Numero"
                Oper_Dados.ExecutaSQL(cn_ped, sSQL, _
                    "@Id_Local", Id_Local, "@Numero", Numero)

            Catch
            Finally
                cn_ped.Close()
            End Try
        End If
    End Sub

End Class
