''' <summary>
''' Ordena um ListView pela coluna clicada; um segundo clique na mesma coluna inverte a ordem.
''' Números e datas são comparados pelo valor, o resto como texto.
''' </summary>
Public Class SortListView
    Implements IComparer

    Private ReadOnly miColuna As Integer
    Private ReadOnly mOrdem As SortOrder

    Private Sub New(ByVal Coluna As Integer, ByVal Ordem As SortOrder)
        miColuna = Coluna
        mOrdem = Ordem
    End Sub

    ''' <summary>
    ''' Descending is chosen only when the same header is clicked again and the current sorter is an
    ''' ascending SortListView; so repeated clicks on one column alternate ascending, descending,
    ''' ascending.
    ''' </summary>
    Public Shared Sub Sort(ByVal lv As ListView, ByRef SortingColumn As ColumnHeader, ByVal Coluna As Integer)
        Dim ordem As SortOrder = SortOrder.Ascending
        Dim anterior As SortListView = TryCast(lv.ListViewItemSorter, SortListView)
        If SortingColumn Is lv.Columns(Coluna) AndAlso anterior IsNot Nothing AndAlso anterior.mOrdem = SortOrder.Ascending Then
            ordem = SortOrder.Descending
        End If
        SortingColumn = lv.Columns(Coluna)
        ' Assigning a new sorter makes the ListView re-sort at once; SortingColumn is ByRef so the
        ' caller keeps the header for the next click.
        lv.ListViewItemSorter = New SortListView(Coluna, ordem)
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As String = Texto(CType(x, ListViewItem)), b As String = Texto(CType(y, ListViewItem))
        Dim na, nb As Decimal, da, db As Date
        Dim res As Integer
        ' Numbers are tried first, so "9" sorts before "10"; a pair where only one side parses
        ' falls through to dates, then text.
        If Decimal.TryParse(a, na) AndAlso Decimal.TryParse(b, nb) Then
            res = na.CompareTo(nb)
        ElseIf Date.TryParse(a, da) AndAlso Date.TryParse(b, db) Then
            res = da.CompareTo(db)
        Else
            res = String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
        End If
        Return If(mOrdem = SortOrder.Descending, -res, res)
    End Function

    Private Function Texto(ByVal item As ListViewItem) As String
        If miColuna < item.SubItems.Count Then Return item.SubItems(miColuna).Text
        Return String.Empty
    End Function

End Class
