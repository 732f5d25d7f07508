''' <summary>
''' Busca de itens num ListView pelo texto digitado.
''' </summary>
Public Class c_ListView

    ''' <summary>
    ''' Índice do item cuja chave (Name) ou alguma coluna é igual ao texto (um código ou um Id) ou, se
    ''' não houver, do primeiro item cuja primeira coluna começa pelo texto; -1 se nenhum. Maiúsculas
    ''' e minúsculas não se distinguem.
    ''' </summary>
    Public Shared Function BuscaIndexItem(ByVal lv As ListView, ByVal Texto As String) As Integer
        Texto = Texto.Trim
        If Texto.Length = 0 Then Return -1
        For Each item As ListViewItem In lv.Items
            If item.Name = Texto Then Return item.Index
            For Each coluna As ListViewItem.ListViewSubItem In item.SubItems
                If String.Equals(coluna.Text.Trim, Texto, StringComparison.CurrentCultureIgnoreCase) Then Return item.Index
            Next
        Next
        For Each item As ListViewItem In lv.Items
            If item.Text.StartsWith(Texto, StringComparison.CurrentCultureIgnoreCase) Then Return item.Index
        Next
        Return -1
    End Function

End Class
