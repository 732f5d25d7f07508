''' <summary>
''' Lista plana de todos os itens de um MenuStrip, com os submenus em qualquer nível.
''' </summary>
Public Class ListaMenu

    Public Shared Function Lista(ByVal ms As MenuStrip) As List(Of ToolStripItem)
        Dim itens As New List(Of ToolStripItem)
        Adiciona(ms.Items, itens)
        Return itens
    End Function

    Private Shared Sub Adiciona(ByVal origem As ToolStripItemCollection, ByVal itens As List(Of ToolStripItem))
        For Each item As ToolStripItem In origem
            itens.Add(item)
            If TypeOf item Is ToolStripDropDownItem Then Adiciona(CType(item, ToolStripDropDownItem).DropDownItems, itens)
        Next
    End Sub

End Class
