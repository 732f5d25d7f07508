' Fills list views of accounts and clients from DataTables and gives each row an icon key taken
' from its open, printed, close-request and status flags. Both loaders send every row through
' IconeConta. Only the origem 2 path of CarregaListViewContas also calls ReservaAtribuiAlerta,
' which remembers the alert items before the list is cleared and reapplies status 2 to them.
' AlertaContaSemMovimento later switches idle open accounts to the alert icon, finding each item
' by the Id_Conta key that both loaders write into Name.
Option Explicit On
Imports System.Data.OleDb

Public Class ListViewContas

    Public Shared Sub CarregaListViewContas(ByRef ListView1 As ListView, ByRef dt As DataTable, ByRef ImageList1 As ImageList, _
                                            Optional ByVal origem As Integer = 0)
        '- origem = 0 (Delivery) e origem <> 2 não retorna informação
        '        = 1 (Tela Inicial) não retorna informação
        '        = 2 (Salão)
        If origem = 2 Then
            ' Must run before the Clear below: opcao 1 records the Tag of every item now showing
            ' the alerta icon, so those accounts keep the alert after the reload.
            ReservaAtribuiAlerta(ListView1, 0, 0, 1)
        End If
        Try
            Dim Status As Integer = 0
            With ListView1
                Dim itemx As ListViewItem
                Dim row As DataRow
                .Clear()
                .View = View.LargeIcon
                .LargeImageList = ImageList1 '- o icone da conta
                .Scrollable = True
                For Each row In dt.Rows
                    ' Image index 0 is only a starting value; the ImageKey set further down
                    ' decides the icon.
                    itemx = New ListViewItem(row.Item("Nome").ToString, 0)
                    itemx.SubItems.Add(row.Item("TaxaServico").ToString)
                    itemx.SubItems.Add(row.Item("Impressa").ToString)
                    itemx.Tag = row.Item("Id_Conta")
                    ' Name holds the Id_Conta text so that AlertaContaSemMovimento can find the
                    ' item with IndexOfKey.
                    itemx.Name = itemx.Tag.ToString
                    Status = Converte.CToInt(row.Item("Status"), 0)
                    If origem = 2 Then
                        ' Status is passed ByRef: if this Id_Conta is in the saved alert list it
                        ' becomes 2, and IconeConta maps that to alerta for an open, unprinted
                        ' account with no close request.
                        ReservaAtribuiAlerta(ListView1, itemx.Tag, Status, 2)
                    End If
                    ' CBool throws on a DBNull flag, which ends the whole load in the catch below
                    ' and leaves only the items added so far.
                    itemx.ImageKey = IconeConta(CBool(row.Item("Aberta")), _
                                                CBool(row.Item("Impressa")), _
                                                CBool(row.Item("FecharConta")), Status)
                    .Items.Add(itemx)
                Next
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ListViewContas: CarregaListViewContas")
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in priority order: closed accounts first, then the close request, then the
    ''' printed flag, then status. Example: aberta True, fecharconta False, impressa True, status 1
    ''' gives impressa2; aberta False with status 0 gives fechada.
    ''' </summary>
    Private Shared Function IconeConta(ByVal aberta As Boolean, ByVal impressa As Boolean, _
                                       ByVal fecharconta As Boolean, ByVal status As Integer) As String
        Dim strKeyIcone As String = String.Empty
        If aberta Then
            If fecharconta Then
                strKeyIcone = "imprimir"
            ElseIf impressa Then
                Select Case status
                    Case 0 'estado normal
                        strKeyIcone = "impressa"
                    Case Else 'estado de edição de pedidos
                        strKeyIcone = "impressa2"
                End Select
            Else
                ' Only statuses 0, 1 and 2 are mapped here; any other value returns an empty key.
                Select Case status
                    Case 0 'estado normal
                        strKeyIcone = "aberta"
                    Case 1 'estado de edição de pedidos
                        strKeyIcone = "operacao"
                    Case 2 'estado de edição de pedidos com alerta de reserva
                        strKeyIcone = "alerta"
                End Select
            End If
        Else
            If status = 0 Then
                strKeyIcone = "fechada"
            Else
                strKeyIcone = "operacao"
            End If
        End If
        Return strKeyIcone
    End Function
    ''' <summary>
    ''' Two-phase helper: opcao 1 takes a snapshot of the tags of items showing alerta. Any other
    ''' opcao checks itemTag against that snapshot and sets status to 2 on a match, leaving status
    ''' unchanged otherwise.
    ''' </summary>
    Private Shared Sub ReservaAtribuiAlerta(ByRef ListView1 As ListView, ByRef itemTag As Object, _
                                            ByRef status As Integer, ByVal opcao As Integer)
        Static arrReservas() As Object
        If opcao = 1 Then
            '- montar a coluccao
            Dim i As Integer
            Dim item As ListViewItem
            ' Reset first, so a list with no alert items leaves the array Nothing and the lookup
            ' phase matches nothing.
            arrReservas = Nothing
            i = 0
            Try
                For Each item In ListView1.Items
                    If item.ImageKey = "alerta" Then
                        ReDim Preserve arrReservas(i)
                        arrReservas(i) = item.Tag
                    End If
                    i += 1
                Next
            Catch ex As Exception

            End Try
            Exit Sub
        End If
        Try
            If Not arrReservas Is Nothing Then
                If arrReservas.Length > 0 Then
                    For i As Integer = 0 To arrReservas.Length - 1
                        ' Equals compares the boxed Id_Conta values, so a tag of the same value
                        ' and type matches.
                        If itemTag.Equals(arrReservas(i)) Then
                            status = 2
                            Exit For
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same row-to-icon mapping as CarregaListViewContas, but in Details view showing
    ''' client code, occupant and printed flag; reservation alerts are not reapplied here.
    ''' </summary>
    Public Shared Sub CarregaListViewClientes(ByRef ListView1 As ListView, ByRef dt As DataTable, ByRef ImageList1 As ImageList, ByVal iOrigem As Integer)
        Try
            With ListView1
                Dim itemx As ListViewItem
                Dim row As DataRow
                ' Only Items is cleared, so the columns defined for the Details view stay in
                ' place.
                .Items.Clear()
                .View = View.Details
                .SmallImageList = ImageList1
                .HideSelection = False
                Dim Status As Integer = 0
                For Each row In dt.Rows
                    itemx = New ListViewItem(row.Item("CodigoCliente").ToString, 0)
                    itemx.SubItems.Add(row.Item("Ocupante").ToString)
                    itemx.SubItems.Add(row.Item("Impressa").ToString)
                    itemx.Tag = row.Item("Id_Conta")
                    itemx.Name = itemx.Tag.ToString
                    Status = Converte.CToInt(row.Item("Status"), 0)
                    itemx.ImageKey = IconeConta(CBool(row.Item("Aberta")), CBool(row.Item("Impressa")), CBool(row.Item("FecharConta")), Status)
                    .Items.Add(itemx)
                Next
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ListViewContas: CarregaListViewClientes")
        End Try
    End Sub

    '---muda o ícone  quando a conta está sem movimento
    Public Shared Sub AlertaContaSemMovimento(ByRef cn As Data.OleDb.OleDbConnection, ByRef ListView1 As ListView, ByVal Tempo As Long)

        Dim dr As Data.OleDb.OleDbDataReader
        Dim qy As String

        Try
            ' A Tempo of 3 is treated as 5 minutes.
            If Tempo < 5 Then Tempo = 5 '- Segurança, não permitir valor muito baixo

            ' Returns one row per active, open, unprinted account with the time of its latest
            ' Comanda. Because of the inner join, an account with no Comanda rows is not returned.
            qy = "SELECT cm.Id_Conta, MAX(cm.Data) AS MaiorData " & _
                "FROM Comanda AS cm INNER JOIN Contas AS ct ON cm.Id_Conta = ct.Id_Conta " & _
                "WHERE (ct.Desativada = 0 AND ct.Aberta <> 0 AND ct.Impressa = 0) " & _
                "GROUP BY cm.Id_Conta ORDER BY cm.Id_Conta"

            ' cn must be closed on entry; opening an already open connection throws into the
            ' catch, and Finally closes it in either case.
            cn.Open()
            dr = Oper_Dados.GetDataReader(cn, qy)

            Dim Data As Date
            Dim index As Integer

            While dr.Read

                Data = dr.GetDateTime(1) 'a maior data da comanda mais próxima à hora atual

                '- distancia, em minutos, da data da última comanda e a data-hora atual
                If DateDiff(DateInterval.Minute, Data, Now) > Tempo Then

                    ' Example: last comanda at 12:00, now 12:07 and Tempo 5: 7 > 5, so the item
                    ' keyed by that Id_Conta is looked up.
                    index = ListView1.Items.IndexOfKey(dr.Item(0).ToString) 'o valor da chave
                    If index > -1 Then 'acredito que vai encontrar... mas, se a data/hora da maquina mudar...

                        With ListView1.Items.Item(index) '- id_conta = chave
                            ' Only the plain open icon is changed; printed, closing, busy or
                            ' already alerted items keep their key.
                            If .ImageKey = "aberta" Then 'aberta, não impressa
                                .ImageKey = "alerta" 'o ícone de cor amarela
                            End If
                        End With

                    End If
                End If
            End While
            dr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ListViewConta: AlertaContaSemMovimento")
        Finally
            Try
                cn.Close()
            Catch ew As Exception
            End Try
        End Try

    End Sub

End Class
