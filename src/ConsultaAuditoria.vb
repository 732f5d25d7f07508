''' <summary>
''' Each shared method builds one SQL query and opens it in a non-modal frmGradeConsulta grid.
''' </summary>
Public Class ConsultaAuditoria

    '3.1.0.17 - 02/03/18 - Incluida opção Tabela de Taxa de Serviço 
    '3.1.0.1 - 13/10/17 - Alterar a variavel de ParamArray para List
    '3.1.0.2 - 18/10/17 - Parametro identificador de origem - Relacionar historico com origem
    '3.1.0.11 - 03/01/18 - Recurso para consultar mensagens de auditoria
    '3.1.0.17 - 02/03/18 - Incluido consulta totaisa (X) de contas encerradas
    '3.1.1.26 - 06/11/19 - Revisão de paramentros do construtor

    ''' <summary>
    ''' Mostra a tela de totais histórico das contas encerradas
    ''' </summary>
    ''' <param name="icone"></param>
    ''' <remarks></remarks>
    Public Shared Sub ConsultaTotaisContasFechadas(Optional ByVal icone As Icon = Nothing)
        Const kIndiceAjuda As String = "Histórico Totais Contas Encerradas"

        ' The default period runs from midnight of yesterday until now.
        Dim dtbIni As DateTime = DateAdd(DateInterval.Day, -1, DateTime.Today)
        Dim dtbFim As DateTime = DateTime.Now

        Dim frm As New frmSelecaoPeriodoData
        frm.Data_Inicial = dtbIni
        frm.Data_Final = dtbFim
        frm.Titulo = "Totais das Contas Encerradas"
        frm.ChaveAjuda = kIndiceAjuda
        ' Only OK takes the chosen dates. Cancelling still opens the grid with the default period.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            dtbIni = frm.Data_Inicial
            dtbFim = frm.Data_Final
        End If
        frm.Dispose()

        ' Rows whose Controle is '*' are excluded. The fee is quantity × price × TaxaServico /
        ' 100, so 2 × 10.00 at rate 10 gives 2.00. Conta and Total are fixed literals, not values
        ' computed from the rows. Dates are delimited with # as Jet/Access SQL expects.
        Dim sqlX As String = String.Format("SELECT Id_Comanda, DataEncerramento, Id_Conta, '?' AS Conta, SUM(Quantidade * Preco) AS Valor, SUM((Quantidade * Preco * TaxaServico) / 100) AS Serviço, 1.12 AS Total " &
                                            "FROM ComandaFechada WHERE (NOT Controle = '*') AND (DataEncerramento BETWEEN {0} AND {1}) GROUP BY Id_Comanda, DataEncerramento, Id_Conta " &
                                            "ORDER BY DataEncerramento;", Oper_Diversas.DataSql(dtbIni, False, "#"), Oper_Diversas.DataSql(dtbFim, False, "#"))

        Dim frmResConsulta As New frmGradeConsulta

        frmResConsulta.Tabela = "TotaisContasFechadas"
        frmResConsulta.StrSql = sqlX
        frmResConsulta.Text = "Totais das Contas Encerradas"
        frmResConsulta.Icon = icone
        frmResConsulta.IndiceAjuda = kIndiceAjuda
        frmResConsulta.Show()
    End Sub

    ''' <summary>
    ''' Mostra a tela de histórico das comandas fechadas
    ''' </summary>
    ''' <param name="icone"></param>
    ''' <remarks>Default icone =nothing</remarks>
    Public Shared Sub ConsultaComandasFechadas(Optional ByVal icone As Icon = Nothing)
        '3.1.3 - Obtem o valor do controle apagado via parametro de arquivo
        Dim Controle_Apagado As String = My.Resources.C08_TIT_EXCLUIDO.Trim
        'incluido na instrução SQL ComandaFechada.Id_Comanda no record set para que a coluna de data da comanda seja a primeira a ser apresentada no grid.
        'Sucessivamente adicionou-se o campo controle para indicar os registros cancelados por garçom
        Dim sqlX As String = String.Format("SELECT c.Id_Comanda, IIF(c.Controle='*', '{0}', c.Controle) AS Controle, c.Data, c.Id_Conta, c.Id_Produto, p.Nome AS Produto, c.Quantidade, c.Preco, " & _
                    "(c.Quantidade * c.Preco) AS Valor, c.TaxaServico, c.NumeroPedido, c.NumeroCupom, c.DataEncerramento, c.Id_Garcom, c.Id_Usuario, c.Id_Computador FROM ComandaFechada AS c INNER JOIN " & _
                    "Produtos AS p ON p.Id_Produto = c.Id_Produto ORDER BY c.Id_Comanda", Controle_Apagado)

        Dim frmResConsulta As New frmGradeConsulta


        frmResConsulta.Tabela = "ComandaFechada"
        ' The '*' control mark is shown as the trimmed C08_TIT_EXCLUIDO resource text. The inner
        ' join hides rows whose product is not in Produtos.
        frmResConsulta.StrSql = sqlX
        frmResConsulta.Text = My.Resources.C04_TABELA_COMANDAS_ENCERRADAS
        frmResConsulta.Icon = icone

        'Salva o Indice de Ajuda a ser mostrado
        frmResConsulta.IndiceAjuda = My.Resources.HLP_Historico_Contas_Encerradas

        frmResConsulta.Show()
    End Sub

    ''' <summary>
    ''' Mostra a tela com o histórico das comandas abertas
    ''' </summary>
    ''' <param name="icone"></param>
    ''' <remarks>Default icone =nothing</remarks>
    Public Shared Sub ConsultaComandasAbertas(Optional ByVal icone As Icon = Nothing)
        '3.1.3 - Obtem o valor do controle apagado via parametro de arquivo
        Dim Controle_Apagado As String = My.Resources.C08_TIT_EXCLUIDO.Trim
        'Modifica SQL para obter o ingrediente que esta na tabela produto 
        Dim sqlX As String = String.Format("SELECT c.Id, IIF(c.Controle='*', '{0}', c.Controle) AS Controle, c.Data, c.Id_Conta, c.Id_Produto, c.Id_Garcom, p.Nome AS Produto, c.Quantidade, c.Preco, " & _
                    "(c.Quantidade * c.Preco) AS Valor, c.TaxaServico, c.NumeroPedido, c.Id_Usuario, c.Id_Computador FROM Comanda AS c INNER JOIN Produtos AS p ON p.Id_Produto = c.Id_Produto ORDER BY c.Id", Controle_Apagado)

        Dim frmResConsulta As New frmGradeConsulta

        frmResConsulta.Tabela = "Comanda"
        ' The '*' mark is replaced by the same resource text as for closed tickets. The inner join
        ' hides rows without a matching product.
        frmResConsulta.StrSql = sqlX
        frmResConsulta.Text = My.Resources.C04_TABELA_COMANDAS_ABERTAS
        frmResConsulta.Icon = icone

        'Salva o Indice de Ajuda a ser mostrado
        frmResConsulta.IndiceAjuda = My.Resources.HLP_Historico_Contas_Abertas
        frmResConsulta.Show()
    End Sub

    ''' <summary>
    ''' Mostra o grade com o histórico do Faturamento
    ''' </summary>
    ''' <param name="icone"></param>
    ''' <remarks>Default icone =nothing</remarks>
    Public Shared Sub ConsultaTabelaFaturamento(Optional ByVal icone As Icon = Nothing)
        ' The connection is only used to load the cash item names and is closed right after. On
        ' failure the method returns without showing anything.
        Dim cn As System.Data.OleDb.OleDbConnection = Nothing
        If Not Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Return
        End If

        Dim TotalItens As Integer = 0
        Dim vIdItens() As Integer = Nothing
        Dim vItens() As String = Nothing
        TotalItens = Oper_ItensCaixa.CarregaItens(cn, vIdItens, vItens, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "Id")
        cn.Close()
        '   
        '   
        ReDim Preserve vIdItens(20)
        ' Both arrays are sized to slots 0 to 20 so the loops below can index up to 20. Added
        ' slots hold 0 or Nothing, and items beyond slot 20 are dropped.
        ReDim Preserve vItens(20)
        '   
        Dim vIdItens2(20) As Integer
        Dim vItens2(20) As String
        'Passar os itens 10 ,15 pro 3 e 4
        For Contador As Integer = 0 To 20
            ' A nonzero Id counts as present. Each item moves to the slot equal to its Id, so Id
            ' 10 lands in slot 10. An Id above 20 would fall outside the arrays, and a duplicate
            ' Id overwrites the earlier item.
            If vIdItens(Contador) Then
                vIdItens2(vIdItens(Contador)) = vIdItens(Contador)
                vItens2(vIdItens(Contador)) = vItens(Contador)
            End If
        Next Contador

        ' Slot 0 is not copied back because the SQL loop starts at 1.
        For Contador As Integer = 1 To 20
            vIdItens(Contador) = vIdItens2(Contador)
            vItens(Contador) = vItens2(Contador)
        Next Contador
        '   
        '   
        Dim sqlX As String

        sqlX = "SELECT f.Data, f.Id_Conta, f.Conta, f.TotalConta"
        ' After the remap, slot N holds Id N, so ValorNN names the matching column. Id 3 named
        ' "Cartão" gives ", f.Valor03 AS [Cartão]". "]" is removed so it cannot close the
        ' bracketed alias early. Unused slots keep the plain column name.
        For Contador As Integer = 1 To 20
            If vIdItens(Contador) Then
                sqlX += String.Format(", f.Valor{0} AS [{1}]", vIdItens(Contador).ToString("00"), Replace(vItens(Contador), "]", ""))
            Else
                sqlX += String.Format(", f.Valor{0}", Contador.ToString("00"))
            End If

        Next Contador
        ' The grid always has exactly twenty value columns, Valor01 to Valor20.
        sqlX += ", f.Id_Garcom, f.Comissao, f.TaxaEntrega, f.NumeroCupom, f.Id_Comanda FROM Faturamento AS f ORDER BY f.Data"

        Dim frmResConsulta As New frmGradeConsulta

        frmResConsulta.Tabela = "Faturamento"
        frmResConsulta.StrSql = sqlX
        frmResConsulta.Icon = icone
        frmResConsulta.Text = My.Resources.C04_TABELA_DE_FATURAMENTO

        'Salva o Indice de Ajuda a ser mostrado
        frmResConsulta.IndiceAjuda = My.Resources.HLP_Historico_do_Faturamento

        frmResConsulta.Show()
    End Sub

    ''' <summary>
    ''' Mostra a tela com o Histórico de Movimentações do Caixa
    ''' </summary>
    ''' <param name="icone"></param>
    ''' <remarks>Default icone =nothing</remarks>
    Public Shared Sub ConsultaAcumuladoCaixa(Optional ByVal icone As Icon = Nothing)
        Dim cn As System.Data.OleDb.OleDbConnection = Nothing
        If Not Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Return
        End If

        Dim TotalItens As Integer = 0
        Dim vIdItens() As Integer = Nothing
        Dim vItens() As String = Nothing
        TotalItens = Oper_ItensCaixa.CarregaItens(cn, vIdItens, vItens, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "Id")
        cn.Close()
        '   
        '   
        ReDim Preserve vIdItens(20)
        ReDim Preserve vItens(20)
        '   
        Dim vIdItens2(20) As Integer
        Dim vItens2(20) As String
        'Passar os itens 10 ,15 pro 3 e 4
        For Contador As Integer = 0 To 20
            ' This remaps items by Id in the same way as the billing grid.
            If vIdItens(Contador) Then
                vIdItens2(vIdItens(Contador)) = vIdItens(Contador)
                vItens2(vIdItens(Contador)) = vItens(Contador)
            End If
        Next Contador

        For Contador As Integer = 1 To 20
            vIdItens(Contador) = vIdItens2(Contador)
            vItens(Contador) = vItens2(Contador)
        Next Contador
        '   
        '   
        Dim sqlX As String
        'modificação  para apresentar titulo das formas de pagamento que estão na tabela itenscaixa
        sqlX = "SELECT Id, UltimaRetirada, PrimeiroMovimento, UltimoMovimento, Soma As Acumulado"
        ' Each column is aliased with its payment item name, with the same "]" removal as in the
        ' billing grid.
        For Contador As Integer = 1 To 20
            If vIdItens(Contador) Then
                sqlX += String.Format(", Valor{0} As [{1}]", vIdItens(Contador).ToString("00"), Replace(vItens(Contador), "]", ""))
            Else
                sqlX += String.Format(", Valor{0}", Contador.ToString("00"))
            End If
        Next Contador
        sqlX += " FROM SaldoCaixa ORDER BY Id"

        Dim frmResConsulta As New frmGradeConsulta

        frmResConsulta.Tabela = "SaldoCaixa"
        frmResConsulta.StrSql = sqlX
        frmResConsulta.Icon = icone
        frmResConsulta.Text = My.Resources.C04_TABELA_ACUMULADO_NO_CAIXA

        'Salva o Indice de Ajuda a ser mostrado
        frmResConsulta.IndiceAjuda = My.Resources.HLP_Historico_Acumulado_no_Caixa

        'Exibe a tela para o usuário
        frmResConsulta.Show()
    End Sub

    ''' <summary>
    ''' Mostra a tela com o Histórico da Taxa de Serviço
    ''' </summary>
    ''' <param name="icone"></param>
    ''' <remarks></remarks>
    Public Shared Sub ConsultaTaxaServico(Optional ByVal icone As Icon = Nothing)

        ' The inner join leaves out fee rows whose Id_Garcom has no entry in Garcons.
        Dim sqlX As String = "SELECT t.Data, t.Id_Garcom, g.Nome, t.Id_Conta, t.Total, t.Valor, t.Id_Comanda FROM TaxaServico AS t INNER JOIN Garcons AS g ON t.Id_Garcom = g.Id_Garcom ORDER BY t.Data"

        Dim frmResConsulta As New frmGradeConsulta

        frmResConsulta.StrSql = sqlX
        frmResConsulta.Tabela = "TaxaServico"
        frmResConsulta.Text = My.Resources.C04_TABELA_TAXA_DE_SERVIÇO
        frmResConsulta.Icon = icone

        frmResConsulta.IndiceAjuda = My.Resources.HLP_Historico_Taxa_de_Serviço
        frmResConsulta.Show()
    End Sub

End Class
