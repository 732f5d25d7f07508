Imports System.Data.SqlClient
Imports Comanda.Oper_Dados

Public Class Oper_ItensCaixa

    ''' <summary>
    ''' Carrega os Itens da tabela ItensCaixa nos arrays selecionados.
    ''' </summary>
    ''' <returns>Retorna a quantidade de itens carregados.</returns>
    ''' <remarks></remarks>
    Public Shared Function CarregaItens(ByRef cn As OleDb.OleDbConnection, ByRef aIdItem() As Integer, ByRef aNomeItem() As String, _
               ByRef aSomarNoCaixa() As Boolean, ByRef aRetiradaParcial() As Boolean, ByRef aRetificador() As Boolean, ByRef aCCorrente() As Boolean, _
               ByRef aValeTroco() As Boolean, ByRef aExtraConta() As Boolean, _
               ByRef aDesconto() As Boolean, _
               ByRef aCod_Cliente() As String, Optional ByVal Filtro As String = "Desativado = 0", _
               Optional ByRef dt As DataTable = Nothing, Optional ByVal Ordenacao As String = "Ordem") As Integer
        ' Any failing statement is skipped. If the query fails, the count stays 0, the arrays are
        ' not touched and 0 is returned.
        On Error Resume Next 'Erros suprimidos.
        Dim iContItens As Integer
        Dim iUltimoItem As Integer
        Dim sSql As String
        Dim row As DataRow
        If Filtro Is Nothing Then Filtro = "Desativado = 0"
        If Ordenacao Is Nothing Then Ordenacao = "Ordem"

        ' Filtro and Ordenacao are put into the SQL text as they are, so they must be valid SQL
        ' fragments. At most 20 rows are loaded.
        sSql = String.Format("SELECT TOP {0} * FROM ItensCaixa WHERE {1} ORDER BY {2}", 20, Filtro, Ordenacao) 'Pode haver mais item sem ser visualizado, se adicionado no fundo.
        dt = Oper_Dados.GetDataTable(cn, sSql)
        iUltimoItem = dt.Rows.Count 'Quantidade de linhas identificadas.

        iContItens = iUltimoItem - 1 'Índice do último item.

        'Se houver um item visível no select, cria a estrutura de memória necessária e carrega nos arrays.
        If iContItens > -1 Then
            ReDim aIdItem(iContItens)
            ReDim aNomeItem(iContItens)
            ReDim aSomarNoCaixa(iContItens)
            ReDim aRetiradaParcial(iContItens)
            ReDim aCCorrente(iContItens)
            ReDim aExtraConta(iContItens)
            ReDim aRetificador(iContItens)
            ReDim aValeTroco(iContItens)
            ReDim aCod_Cliente(iContItens)
            ReDim aDesconto(iContItens)

            Dim index As Integer = 0

            For Each row In dt.Rows
                ' A null Boolean column throws here, and Resume Next leaves that element False. A
                ' null text column gives Nothing.
                aIdItem(index) = row.Field(Of Int32)("Id")
                aNomeItem(index) = row.Field(Of String)("Nome")
                aSomarNoCaixa(index) = row.Field(Of Boolean)("SomarNoCaixa")
                aRetiradaParcial(index) = row.Field(Of Boolean)("RetiradaParcial")
                aValeTroco(index) = row.Field(Of Boolean)("ValeTroco")
                aCCorrente(index) = row.Field(Of Boolean)("ContaCorrente")
                aExtraConta(index) = row.Field(Of Boolean)("ExtraConta")
                aRetificador(index) = row.Field(Of Boolean)("Retificador")
                aDesconto(index) = row.Field(Of Boolean)("Desconto")
                aCod_Cliente(index) = row.Field(Of String)("Cod_Cliente")

                index = index + 1
            Next
        End If
        Return iUltimoItem
    End Function

End Class
