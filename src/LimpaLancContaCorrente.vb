' Trims old ledger rows from a ContaCorrente DataTable and saves the result through
' SalvaDados.SalvaDataTable with Id as the key. Both methods walk the rows backwards to find the
' newest cutoff row and count the rows after it. They delete from the first row up to that cutoff
' only when its Id is above zero and at least QuantidadeLimite rows remain after it. The rows are
' treated as ordered oldest first.
Imports System.Data.OleDb
Public Class LimpaLancContaCorrente

    Public Sub LimpaAteSaldoZero(ByRef cn As OleDb.OleDbConnection, ByRef dt As DataTable, ByVal QuantidadeLimite As Integer)
        Dim ultimoID As Integer = 0 : Dim oPrimaryKey() As Object
        Dim nLinhas As Integer = 0
        ' Example: Saldo 5, 0, 3, 7 on Ids 1 to 4 gives nLinhas 2 and ultimoID 2; with a limit of
        ' 2 the rows with Id 1 and 2 are deleted.
        For n As Integer = dt.Rows.Count - 1 To 0 Step -1
            If Converte.CToDec(dt.Rows(n).Item("Saldo")).Equals(0) Then
                ultimoID = Converte.CToInt(dt.Rows(n).Item("Id"), 0)
                Exit For
            Else
                nLinhas += 1
            End If
        Next

        'Verifica se é possível excluir
        If (ultimoID > 0) AndAlso (nLinhas >= QuantidadeLimite) Then
            For n As Integer = 0 To dt.Rows.Count - 1
                If Converte.CToInt(dt.Rows(n).Item("Id"), 0).Equals(ultimoID) Then
                    dt.Rows(n).Delete()
                    Exit For
                Else
                    dt.Rows(n).Delete()
                End If
            Next
        End If
        ReDim oPrimaryKey(0)
        oPrimaryKey(0) = "Id"
        ' Saving runs even when no row was deleted.
        SalvaDados.SalvaDataTable(cn, dt, "ContaCorrente", , oPrimaryKey, oPrimaryKey)
    End Sub
    Public Sub LimpaAteDataLimite(ByRef cn As OleDb.OleDbConnection, ByRef dt As DataTable, ByVal DataLimite As Date, ByVal QuantidadeLimite As Integer)
        Dim ultimoID As Integer = 0 : Dim oPrimaryKey() As Object
        Dim nLinhas As Integer = 0
        For n As Integer = dt.Rows.Count - 1 To 0 Step -1
            ' The cutoff is the newest row dated on or before DataLimite.
            If Converte.CToDate(dt.Rows(n).Item("Data")) <= DataLimite Then
                ultimoID = Converte.CToInt(dt.Rows(n).Item("Id"), 0)
                Exit For
            Else
                nLinhas += 1
            End If
        Next

        'Verifica se é possível excluir
        If (ultimoID > 0) AndAlso (nLinhas >= QuantidadeLimite) Then
            For n As Integer = 0 To dt.Rows.Count - 1
                If Converte.CToInt(dt.Rows(n).Item("Id"), 0).Equals(ultimoID) Then
                    ' A zero-balance cutoff row is deleted. Otherwise it is kept and rewritten as
                    ' the opening-balance row, with its Saldo as Valor, unless the two already
                    ' match.
                    If Converte.CToDec(dt.Rows(n).Item("Saldo")).Equals(0) Then
                        dt.Rows(n).Delete()
                    Else
                        If Not Converte.CToDec(dt.Rows(n).Item("Valor")).Equals(Converte.CToDec(dt.Rows(n).Item("Saldo"))) Then
                            dt.Rows(n).Item("Historico") = My.Resources.F29_TIT_SALDO_ANTERIOR
                            dt.Rows(n).Item("Valor") = dt.Rows(n).Item("Saldo")
                            dt.Rows(n).Item("Controle") = "S"
                        End If
                    End If
                    Exit For
                Else
                    dt.Rows(n).Delete()
                End If
            Next
        End If
        ReDim oPrimaryKey(0)
        oPrimaryKey(0) = "Id"
        SalvaDados.SalvaDataTable(cn, dt, "ContaCorrente", , oPrimaryKey, oPrimaryKey)
    End Sub

End Class
