Option Explicit On

Public Class PosicaoListView


    ''' <summary>
    ''' With bAddNewItem, idxlst is an id, looked up as text to find the row index. Otherwise it is
    ''' already a row index. An index of -1 or out of range is ignored.
    ''' </summary>
    Public Shared Sub RetornaPosicaoListView(ByRef ListView1 As ListView, _
        ByVal idxlst As Integer, ByVal bAddNewItem As Boolean)

        'retorna a ultima linha lida pelo leitor na grid
        Try
            If bAddNewItem Then
                'procura o Id apenas como String
                idxlst = c_ListView.BuscaIndexItem(ListView1, idxlst.ToString)
            End If

            If idxlst > -1 AndAlso ListView1.Items.Count - 1 >= idxlst Then
                ListView1.Items(idxlst).Selected = True
                ListView1.Items(idxlst).EnsureVisible()
                ListView1.Refresh()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works with RetornaPosicaoListView. After an add it returns the new code, after an edit the
    ''' selected row, and otherwise the row above it.
    ''' </summary>
    Public Shared Function GuardaPosicaoListView(ByRef ListView1 As ListView, _
        ByVal bAddNewItem As Boolean, ByVal bEditItem As Boolean, _
        Optional ByVal sCodigo As String = "-1") As Integer

        'retorna a ultima linha lida pelo leitor na grid
        Dim Retorna As Integer = -1
        Try
            If bAddNewItem Then
                'procura o Id apenas como String
                Retorna = CToInt(sCodigo, 0)
            ElseIf bEditItem Then
                Retorna = ListView1.SelectedItems(0).Index
            Else
                'volta um
                Retorna = ListView1.SelectedItems(0).Index - 1
            End If
        Catch ex As Exception
        End Try

        Return Retorna
    End Function
End Class
