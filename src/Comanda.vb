' Manages the items (rows of the Comanda table) on an account and shows them and the product
' catalogue in ListViews. Writes go through a DataTable built from a query and saved by
' SalvaDataTable with Id as the key, whose bHasChanges array is read as inserted, updated and
' deleted flags at indexes 0, 1 and 2. Items are added with Controle "." and soft-deleted with
' Controle "*", and LerDadosComanda hides the starred rows before CarregaListViewComanda draws
' them and CalculaTotaisConta sums them. Errors are shown in message boxes and become False or no
' change rather than being thrown.
Imports System.Data.OleDb
Public Class Comanda
    ''' <summary>
    ''' Key column used for the DataTable primary key, the key list given to SalvaDataTable and each
    ''' ListViewItem's Tag.
    ''' </summary>
    Private Const kCampoPrmKey = "Id"
    Private Const kNomeTabela As String = "Comanda"

    ''' <summary>
    ''' Moves item Id_Comanda to account Id_Conta and marks that account open; returns True when
    ''' both updates run without an exception, and False at once for an Id_Conta of zero or less.
    ''' </summary>
    Public Shared Function ListViewDragDrop(ByRef cn As System.Data.OleDb.OleDbConnection, _
                                       Id_Comanda As Integer, Id_Conta As Integer) As Boolean
        Dim retorno = False

        If Id_Conta > 0 Then
            Dim comando As String
            Try
                ' cn must be closed on entry, since opening an open connection throws and the
                ' empty Catch turns that into False; Finally closes it again either way.
                cn.Open()
                Using cmd As New System.Data.OleDb.OleDbCommand
                    cmd.Connection = cn
                    'criacao ou abertura da conta
                    comando = "UPDATE Contas SET Aberta = True WHERE Id_Conta = @Id_Conta"
                    cmd.Parameters.AddWithValue("@Id_Conta", Id_Conta)
                    Oper_Dados.ExecutaSQL(cmd, comando, True)

                    'comanda (item)
                    comando = "UPDATE Comanda SET Id_Conta = @Id_Conta WHERE Id = @Id"
                    ' OleDb binds parameters by order, not name, so the @Id_Conta added above
                    ' fills the SET and @Id fills the WHERE; the order of these Adds must match
                    ' the placeholders.
                    cmd.Parameters.AddWithValue("@Id", Id_Comanda)
                    Oper_Dados.ExecutaSQL(cmd, comando, True)
                End Using
                retorno = True
            Catch exH As System.Exception
            Finally
                cn.Close()
            End Try
        End If

        Return retorno
    End Function

    ''' <summary>
    ''' Parses the text fields and passes them to SalvaItemConta; CInt, CDbl, CDec and CSng throw on
    ''' text that is not a number in the current culture, so nothing is saved and a message is
    ''' shown.
    ''' </summary>
    Public Shared Sub AlteraItemConta(ByRef cn As System.Data.OleDb.OleDbConnection, _
                                      ByVal Id As Integer, _
                                      ByVal Id_Conta As Integer, _
                                      ByVal sCodigoProduto As String, _
                                      ByVal sQuantidade As String, _
                                      ByVal sPreco As String, _
                                      ByVal sTaxaServico As String, _
                                      ByVal Id_Garcom As Integer, _
                                      ByVal Id_Usuario As Integer, _
                                      Optional ByRef bHasChanges As Boolean() = Nothing)
        Dim Id_Produto As Integer = 0
        Dim Quantidade As Double = 0
        Dim Preco As Decimal = 0
        Dim TaxaServico As Single = 0

        Try
            Id_Produto = CInt(sCodigoProduto)
            Quantidade = CDbl(sQuantidade)
            Preco = CDec(sPreco)
            TaxaServico = CSng(sTaxaServico)

            SalvaItemConta(cn, Id, Id_Conta, Id_Produto, Quantidade, Preco, TaxaServico, _
                           Id_Garcom, Id_Usuario, bHasChanges)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "comanda.AlteraItemConta")
        End Try
    End Sub

    Private Shared Sub SalvaItemConta(ByRef cn As System.Data.OleDb.OleDbConnection, _
                                      ByVal Id As Integer, _
                                      ByVal Id_Conta As Integer, _
                                      ByVal Id_Produto As Integer, _
                                      ByVal Quantidade As Double, _
                                      ByVal Preco As Decimal, _
                                      ByVal TaxaServico As Single, _
                                      ByVal Id_Garcom As Integer, _
                                      ByVal Id_Usuario As Integer, _
                                      Optional ByRef bHasChanges As Boolean() = Nothing)
        Dim dt As DataTable
        Dim SQL As String
        Dim pri_keys() As Object
        Try
            SQL = "SELECT Id, Id_Conta, Id_Produto, Quantidade, Preco, TaxaServico, Id_Usuario FROM Comanda " & _
                  "WHERE Id = @Id"
            ' Reads the single item by Id; if none exists, Rows(0) below throws and the message
            ' box reports it.
            dt = GetDataTable(cn, SQL, "@Id", Id)

            With dt
                ' Id is made the table's primary key, matching the pri_keys list passed to
                ' SalvaDataTable.
                .PrimaryKey = New DataColumn() {.Columns(kCampoPrmKey)}
                .Columns(kCampoPrmKey).AutoIncrement = True
                .Columns(kCampoPrmKey).AutoIncrementSeed = 1
                .Columns(kCampoPrmKey).AutoIncrementStep = 1
                .Columns(kCampoPrmKey).Unique = True
            End With

            With dt.Rows(0)
                .Item("Id_Conta") = Id_Conta
                .Item("Id_Produto") = Id_Produto
                .Item("Quantidade") = Quantidade
                .Item("Preco") = Preco
                .Item("TaxaServico") = TaxaServico
                .Item("Id_Usuario") = Id_Usuario
            End With

            ' The save runs only when the row is in the Modified state.
            If DataTableHasChanges(dt, DataRowState.Modified) Then
                pri_keys = New Object() {kCampoPrmKey}
                SalvaDataTable(cn, dt, kNomeTabela, bHasChanges, pri_keys, pri_keys)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Comanda.SalvaItemConta")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes item Id outright when ExcluirDefinitivo is set, otherwise marks it with Controle "*"
    ''' so LerDadosComanda hides it while the record keeps the waiter, user and time of removal.
    ''' </summary>
    Public Shared Function ExcluiItemConta(ByRef cn As System.Data.OleDb.OleDbConnection, _
                                            ByVal Id As Integer, _
                                            ByVal Id_Garcom As Integer, _
                                            ByVal Id_Usuario As Integer, _
                                            ByVal ExcluirDefinitivo As Boolean, _
                                            Optional ByRef bHasChanges As Boolean() = Nothing) As Boolean
        Dim retorno = False
        Dim dt As DataTable
        Dim pri_keys() As Object
        Dim SQL As String
        Try
            SQL = "SELECT Id, Controle, Data, Id_Garcom, Id_Usuario FROM Comanda " & _
                  "WHERE Id = @Id"
            dt = GetDataTable(cn, SQL, "@Id", Id)

            With dt.Rows(0)
                If ExcluirDefinitivo Then
                    .Delete()
                Else
                    .Item("Controle") = "*"
                    .Item("Id_Garcom") = Id_Garcom
                    .Item("Id_Usuario") = Id_Usuario
                    .Item("Data") = DataStr(Now(), True, False, False)
                End If
            End With

            pri_keys = New Object() {kCampoPrmKey}
            SalvaDataTable(cn, dt, kNomeTabela, bHasChanges, pri_keys, pri_keys)

            If ExcluirDefinitivo Then
                ' The result is the deleted flag for a hard delete and the updated flag for a soft
                ' one; bHasChanges must come back from SalvaDataTable as an array, otherwise this
                ' read throws and the Catch returns False.
                retorno = bHasChanges(2)
            Else
                retorno = bHasChanges(1)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Comanda.ExcluiItemConta")
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Public entry for adding a product: converts the text fields with Converte and calls the
    ''' private overload, which writes its success into retorno by reference.
    ''' </summary>
    Public Shared Function IncluiProdutoConta(ByRef cn As System.Data.OleDb.OleDbConnection, _
                                      ByVal Id_Conta As Integer, _
                                      ByVal sCodigoProduto As String, _
                                      ByVal sQuantidade As String, _
                                      ByVal sPreco As String, _
                                      ByVal sTaxaServico As String, _
                                      ByVal bEnviarPedido As Boolean, _
                                      ByVal sObsPedido As String, _
                                      ByVal Id_Garcom As Integer, _
                                      ByVal Id_Usuario As Integer) As Boolean

        Dim retorno = False
        Dim Id_Produto As Integer = 0
        Dim Quantidade As Double = 0
        Dim Preco As Decimal = 0
        Dim TaxaServico As Single = 0

        Try
            Id_Produto = Converte.CToInt(sCodigoProduto, 0)
            Quantidade = Converte.CToDbl(sQuantidade)
            Preco = Converte.CToDec(sPreco)
            TaxaServico = Converte.CToSng(sTaxaServico)

            ' gidComputador fills the new row's Id_Computador.
            IncluiProdutoConta(cn, Id_Conta, Id_Produto, Quantidade, Preco, TaxaServico, bEnviarPedido, sObsPedido, _
                               Id_Garcom, Id_Usuario, gidComputador, retorno)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "comanda.IncluiProdutoConta 1")
        End Try

        Return retorno
    End Function

    Private Shared Sub IncluiProdutoConta(ByRef cn As System.Data.OleDb.OleDbConnection, _
                                      ByVal Id_Conta As Integer, _
                                      ByVal Id_Produto As Integer, _
                                      ByVal Quantidade As Double, _
                                      ByVal Preco As Decimal, _
                                      ByVal TaxaServico As Single, _
                                      ByVal bEnviarPedido As Boolean, _
                                      ByVal sObsPedido As String, _
                                      ByVal Id_Garcom As Integer, _
                                      ByVal Id_Usuario As Integer, _
                                      ByVal Id_Computador As Integer, _
                                      Optional ByRef retorno As Boolean = True)
        Dim SQL As String
        Dim dt As DataTable
        Dim dr As DataRow
        Dim bHasChanges() As Boolean
        Dim pri_keys() As Object
        Try
            ' WHERE 0 is false for every row, so the query returns no rows but yields a table with
            ' every Comanda column to fill.
            SQL = "SELECT * FROM Comanda WHERE 0"
            dt = GetDataTable(cn, SQL)

            With dt
                .PrimaryKey = New DataColumn() {.Columns(kCampoPrmKey)}
                ' With an empty table and seed 1, the new row gets an Id of 1 in the DataTable,
                ' which satisfies its primary key.
                .Columns(kCampoPrmKey).AutoIncrement = True
                .Columns(kCampoPrmKey).AutoIncrementSeed = 1
                .Columns(kCampoPrmKey).AutoIncrementStep = 1
            End With

            dr = dt.NewRow()

            ' Controle "." marks a live item; the "*" set by ExcluiItemConta is what hides it.
            dr("Controle") = "."
            dr("Id_Conta") = Id_Conta
            dr("Id_Produto") = Id_Produto
            dr("Id_Garcom") = Id_Garcom
            dr("Data") = DataStr(Now(), True, False, False)
            dr("Quantidade") = Quantidade
            dr("Preco") = Preco
            dr("NumeroPedido") = 0
            dr("TaxaServico") = TaxaServico
            dr("Id_Usuario") = Id_Usuario
            dr("PedidoPendente") = bEnviarPedido
            dr("ObservPedido") = sObsPedido
            dr("Id_Computador") = Id_Computador

            dt.Rows.Add(dr)

            ' ReDim gives indexes 0 to 2 for SalvaDataTable to fill; index 0 is read as the insert
            ' result.
            ReDim bHasChanges(2)
            pri_keys = New Object() {kCampoPrmKey}
            SalvaDataTable(cn, dt, kNomeTabela, bHasChanges, pri_keys, pri_keys)

            retorno = bHasChanges(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "comanda.IncluiProdutoConta 2")
            retorno = False
        End Try
    End Sub

    ''' <summary>
    ''' dt is ByRef: the caller's table is emptied, then replaced by a new one holding the account's
    ''' items not marked "*", joined to their product data and ordered by Id.
    ''' </summary>
    Public Shared Sub LerDadosComanda(ByRef cn As System.Data.OleDb.OleDbConnection, _
                                ByRef dt As DataTable, _
                                ByRef ListView1 As System.Windows.Forms.ListView, _
                                ByVal Id_Conta As Integer, _
                                Optional Origem As Integer = 0)
        Dim sSQL As String = _
                "SELECT c.*, p.Nome, p.Id_Local, p.EnviarPedido, p.ObsPedido, p.Id_Grupo " & _
                "FROM Comanda AS c " & _
                "INNER JOIN Produtos AS p ON p.Id_Produto = c.Id_Produto " & _
                "WHERE (c.Controle <> '*' AND c.Id_Conta = @Id_Conta) " & _
                "ORDER BY c.Id"
        Try
            dt.Clear()
            dt = GetDataTable(cn, sSQL, "@Id_Conta", Id_Conta)
            ' Keying by Id lets callers find a row from a ListViewItem's Tag with Rows.Find.
            dt.PrimaryKey = New DataColumn() {dt.Columns(kCampoPrmKey)}
            CarregaListViewComanda(ListView1, dt, Origem)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Comanda.LerDadosComanda")
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list from dt: Origem 0 gives the single-select numbered layout, Origem 1 the
    ''' multi-select compact one, and any other value leaves the list cleared with no columns.
    ''' </summary>
    Private Shared Sub CarregaListViewComanda(ByRef ListView1 As System.Windows.Forms.ListView, _
                                dt As DataTable, _
                                Optional Origem As Integer = 0)
        Dim iQuantidade As Double = 0
        Dim dPreco As Decimal = 0
        Dim dTotal As Decimal = 0
        Dim cont As Integer
        Dim li As ListViewItem
        Dim dr As DataRow
        Dim li2 As ListViewItem
        Dim dr2 As DataRow

        Try
            With ListView1
                .Clear()
                .View = View.Details
                .FullRowSelect = True
                .GridLines = True
                .Scrollable = True
                .HideSelection = False
                .AllowDrop = True

                If Origem = 0 Then
                    .MultiSelect = False
                    .Columns.Add(My.Resources.C03_COL_LISTVIEW_ITEM.Trim, 73, HorizontalAlignment.Right)
                    .Columns.Add(My.Resources.F27_TIT_PRODUTO.Trim, 410, HorizontalAlignment.Left)
                    .Columns.Add(My.Resources.ALL_TIT_QUANTIDADE.Trim, 140, HorizontalAlignment.Right)
                    .Columns.Add(FirstCharToUpper(My.Resources.F20_MSG_PRECO.Trim), 135, HorizontalAlignment.Right)
                    .Columns.Add(My.Resources.ALL_TIT_VALOR.Trim, 145, HorizontalAlignment.Right)

                    cont = 0
                    For Each dr In dt.Rows
                        cont += 1
                        ' Rows are numbered in Id order, so the third row shows "003"; image index
                        ' 0 is used for each row.
                        li = New ListViewItem(cont.ToString("000"), 0)
                        li.SubItems.Add(dr("Nome").ToString)
                        iQuantidade = CToDbl(dr("Quantidade"))
                        li.SubItems.Add(iQuantidade.ToString)
                        dPreco = CToDec(dr("Preco"))
                        li.SubItems.Add(FormatoMonetario(dPreco, 2))
                        ' Line value is quantity times price, e.g. 2.5 × 3.20 shows 8.00; VB
                        ' computes the Double-by-Decimal product as Double before converting back.
                        dTotal = CToDec(iQuantidade * dPreco)
                        li.SubItems.Add(FormatoMonetario(dTotal, 2))
                        ' Name holds the Id as text so items can be looked up by key, while Tag
                        ' keeps the raw Id.
                        li.Name = dr(kCampoPrmKey).ToString
                        li.Tag = dr(kCampoPrmKey)
                        .Items.Add(li)
                    Next
                ElseIf Origem = 1 Then
                    .MultiSelect = True
                    .Columns.Add(My.Resources.F27_TIT_PRODUTO.Trim, 250, HorizontalAlignment.Left)
                    .Columns.Add(My.Resources.C03_COL_LISTVIEW_QT.Trim, 60, HorizontalAlignment.Right)
                    .Columns.Add(FirstCharToUpper(My.Resources.F20_MSG_PRECO.Trim), 85, HorizontalAlignment.Right)
                    .Columns.Add(My.Resources.ALL_TIT_VALOR.Trim, 85, HorizontalAlignment.Right)

                    For Each dr2 In dt.Rows
                        li2 = New ListViewItem(dr2("Nome").ToString, 0)
                        iQuantidade = CToDbl(dr2("Quantidade"))
                        li2.SubItems.Add(iQuantidade.ToString)
                        dPreco = CToDec(dr2("Preco"))
                        li2.SubItems.Add(FormatoMonetario(dPreco, 2))
                        dTotal = CToDec(iQuantidade * dPreco)
                        li2.SubItems.Add(FormatoMonetario(dTotal, 2))
                        li2.Tag = dr2(kCampoPrmKey)
                        .Items.Add(li2)
                    Next
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Comanda.CarregaListViewComanda")
        End Try
    End Sub

    ''' <summary>
    ''' Lists active products with code, unit and price, each item named and tagged by Id_Produto
    ''' and drawn with an icon from ImageList1.
    ''' </summary>
    Public Shared Sub CarregaListViewProdutos(ByRef ListView1 As System.Windows.Forms.ListView, _
                                              ByRef ImageList1 As System.Windows.Forms.ImageList, _
                                    Optional ByRef cn As OleDb.OleDbConnection = Nothing, _
                                    Optional bGrupalizar As Boolean = False)
        Dim bCnLocal As Boolean = False
        Dim sSQL As String

        ' A connection is opened here only when none is open; bCnLocal makes the Finally close
        ' just that one, and since cn is ByRef the caller's variable then holds the new, closed
        ' connection.
        If cn Is Nothing OrElse cn.State <> ConnectionState.Open Then
            If Not Conexao.AbreConexaoBancoDados(cn) Then
                Exit Sub
            Else
                bCnLocal = True
            End If
        End If

        Try
            Dim dt As DataTable
            Dim strOrder As String

            If bGrupalizar Then
                strOrder = "ORDER BY p.Id_Grupo, p.Nome"
            Else
                strOrder = "ORDER BY p.Nome"
            End If

            ' The unit comes from a comma join matched in the WHERE and the group from the inner
            ' join, so a product whose unit or group is missing is left out; Desativado = 0 drops
            ' deactivated products.
            sSQL = "SELECT p.Id_Produto, p.Nome, m.Unidade, p.Preco, " & _
                                        "p.Icone_Produto, p.IncideTxServico, g.Icone_Grupo " & _
                                        "FROM Unidade_Medidas AS m, " & _
                                                 "Produtos AS p " & _
                                                "INNER JOIN Grupos AS g ON g.Id_Grupo = p.Id_Grupo " & _
                                        "WHERE (m.Id_Un = p.Id_Un AND p.Desativado = 0) " & _
                                        strOrder

            dt = GetDataTable(cn, sSQL)

            With ListView1
                .Clear()
                .View = View.Details
                .FullRowSelect = True
                .MultiSelect = False
                .GridLines = True
                .HideSelection = False
                .SmallImageList = ImageList1

                .Columns.Add(My.Resources.F27_TIT_PRODUTO.Trim, 280, HorizontalAlignment.Left)
                .Columns.Add(My.Resources.ALL_TIT_CODIGO.Trim, 70, HorizontalAlignment.Right)
                .Columns.Add(My.Resources.C03_COL_LISTVIEW_UN.Trim, 45, HorizontalAlignment.Left)
                .Columns.Add(FirstCharToUpper(My.Resources.F20_MSG_PRECO.Trim), 87, HorizontalAlignment.Right)
                ' The zero-width column hides the service column; its flag travels on the price
                ' subitem's Tag instead.
                .Columns.Add(My.Resources.C03_COL_LISTVIEW_TXSERV.Trim, 0, HorizontalAlignment.Center)
                Dim Preco As Decimal = 0
                Dim Icone As String = ""
                For Each dr As DataRow In dt.Rows
                    Dim li As ListViewItem = New ListViewItem(dr("Nome").ToString, 0)
                    li.Name = dr("Id_Produto").ToString
                    li.SubItems.Add(dr("Id_Produto").ToString)
                    li.SubItems.Add(dr("Unidade").ToString)
                    Try
                        ' A price that cannot be converted, such as a null, shows as 0.00.
                        Preco = CDec(dr("Preco"))
                    Catch ex As Exception
                        Preco = 0
                    End Try
                    ' 1234.5 shows as 1,234.50, using the group and decimal separators of the
                    ' current culture.
                    li.SubItems.Add(Preco.ToString("###,###,##0.00"))
                    li.SubItems(3).Tag = CInt(dr("IncideTxServico")).ToString
                    ' The product's own icon wins, then the group's; ImageList keys ignore case,
                    ' so these names match the lower-cased keys loaded by CargaImagem.
                    Icone = dr("Icone_Produto").ToString.Trim
                    If Icone.Length = 0 Then
                        Icone = dr("Icone_Grupo").ToString.Trim
                    End If
                    If Icone.Length > 0 Then
                        li.ImageKey = Icone
                    Else
                        ' With no icon at all the row falls back to the list's first image.
                        li.ImageIndex = 0
                    End If
                    li.Tag = dr("Id_Produto")

                    .Items.Add(li)
                Next

            End With

            dt.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Comanda.CarregaListViewProdutos")
        Finally
            If bCnLocal Then cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the three labels from the items in dt: subtotal, service and their sum.
    ''' </summary>
    Public Shared Sub CalculaTotaisConta(dt As DataTable, _
                                            ByRef SomaConta_Label As System.Windows.Forms.Label, _
                                            ByRef TotalServico_Label As System.Windows.Forms.Label, _
                                            ByRef TotalConta_Label As System.Windows.Forms.Label, _
                                            Optional Servico As Decimal = 0D)
        Dim dSoma As Decimal = 0
        Dim dServico As Decimal = 0
        Dim dValor As Decimal

        ' Each line is rounded as the list shows it; its service is the line's TaxaServico percent.
        For Each dr As DataRow In dt.Rows
            ' Decimal Math.Round uses banker's rounding: 3 × 1.335 = 4.005 becomes 4.00, and a
            ' TaxaServico of 10 on it adds 0.40.
            dValor = Math.Round(CToDec(dr("Quantidade")) * CToDec(dr("Preco")), 2)
            dSoma += dValor
            dServico += Math.Round(dValor * CToDec(dr("TaxaServico")) / 100, 2)
        Next
        ' On a delivery tab Servico is the delivery fee, which takes the place of the service.
        If Servico > 0 Then dServico = Servico

        ' A Servico of zero or less leaves the computed service in place.
        SomaConta_Label.Text = FormatoMonetario(dSoma, 2)
        TotalServico_Label.Text = FormatoMonetario(dServico, 2)
        TotalConta_Label.Text = FormatoMonetario(dSoma + dServico, 2)
    End Sub


End Class
