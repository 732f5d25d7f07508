''' <summary>
''' Lets the user pick a product in a lookup dialog and exposes its id and name. AbrePesquisa uses
''' the connection set through ConexaoDB. When none was set it opens one itself and closes only that
''' one afterwards.
''' </summary>
Public Class PesquisaProduto

    Private _cn As OleDb.OleDbConnection = Nothing
    ''' <summary>
    ''' Starts at -1, so Id_Produto reads -1 until a product is picked.
    ''' </summary>
    Private _id_produto As Integer = -1
    Private _nome As String

    Public WriteOnly Property ConexaoDB() As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
            _cn = Value
        End Set
    End Property

    Public ReadOnly Property Id_Produto() As Integer
        Get
            Return _id_produto
        End Get
    End Property

    Public ReadOnly Property NomeProduto() As String
        Get
            Return _nome
        End Get
    End Property

    Public Function AbrePesquisa() As Boolean
        'abre a pesquisa auxiliar de produto e retorna o ID deste
        Dim Retorna As Boolean = False
        ' Records whether this call opened _cn, so a connection supplied by the caller is left
        ' open.
        Dim FoiAbertaCn As Boolean = False

        If _cn Is Nothing Then
            If AbreConexaoBancoDados(_cn, True, Nothing) Then
                FoiAbertaCn = True
            End If
        End If

        Dim LarguraColunas() As Integer = {350, 85, 85}
        Dim NomeColunas() As String = {My.Resources.F27_TIT_PRODUTO, _
                               My.Resources.ALL_TIT_CODIGO, _
                               My.Resources.F46_TIT_UNIDADE}
        Dim AlinhamentoColunas() As HorizontalAlignment = _
                            {HorizontalAlignment.Left, HorizontalAlignment.Right, _
                                HorizontalAlignment.Left}
        Dim sSQL As String

        ' The inner join lists only products whose Id_Un matches a unit, and only
        ' stock-controlled, active ones; IndicePK 1 points at p.Id_Produto.
        sSQL = "SELECT p.Nome, p.Id_Produto, m.Unidade " & _
                "FROM Produtos AS p INNER JOIN Unidade_Medidas AS m " & _
                "ON m.Id_Un = p.Id_Un " & _
                "WHERE (p.ControlarEstoque AND p.Desativado = 0) " & _
                "ORDER BY p.Nome"

        Dim frm As New frmConsultaDiversos
        frm.Text = My.Resources.ALL_TIT_CONSULTA_PRODUTOS
        frm.ConexaoOleDB = _cn
        frm.StringSQL = sSQL
        frm.IndicePK = 1
        frm.LarguraColunas = LarguraColunas
        frm.NomeColunas = NomeColunas
        frm.AlinhamentoColunas = AlinhamentoColunas
        frm.LarguraFormulario = 580
        frm.AlturaFormulario = 430
        frm.ShowDialog()

        ' A pick is recognised by a non-empty Codigo; without one the function returns False and
        ' the properties stay unchanged.
        If frm.Codigo <> String.Empty Then
            _id_produto = CInt(frm.Id_Pk)
            _nome = frm.Nome
            Retorna = True
        End If
        frm.Dispose()

        If FoiAbertaCn Then
            _cn.Close()
        End If

        Return Retorna
    End Function
End Class
