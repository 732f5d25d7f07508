''' <summary>
''' Lets the user pick an account in a lookup dialog over the connection set through Conexao. That
''' connection must be set before AbrePesquisa and is neither opened nor closed here. Only active
''' accounts below 100000 are listed, by name.
''' </summary>
Public Class PesquisaConta
    Private _cn As OleDb.OleDbConnection = Nothing
    Private _id_conta As Integer
    Private _nome As String

    Public WriteOnly Property Conexao() As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
            _cn = Value
        End Set
    End Property
    Public ReadOnly Property Id_Conta() As Integer
        Get
            Return _id_conta
        End Get
    End Property

    Public ReadOnly Property Nome() As String
        Get
            Return _nome
        End Get
    End Property

    Public Function AbrePesquisa() As Boolean

        Dim Retorna As Boolean = False
        Dim LarguraColunas() As Integer = {430, 110}
        Dim NomeColunas() As String = {My.Resources.ALL_TIT_CONTA, _
                               My.Resources.ALL_TIT_CODIGO}
        Dim AlinhamentoColunas() As HorizontalAlignment = _
                                {HorizontalAlignment.Left, HorizontalAlignment.Right}
        Dim sSQL As String

        sSQL = String.Format("SELECT Nome, Id_Conta " & _
                "FROM Contas  WHERE (Desativada = 0 AND Id_Conta < {0}) " & _
                "ORDER BY Nome", 100000)

        Dim frm As New frmConsultaDiversos
        frm.Text = My.Resources.ALL_TIT_CONSULTA_CONTA
        frm.ConexaoOleDB = _cn
        frm.StringSQL = sSQL
        ' IndicePK 1 points at Id_Conta, the second selected column counted from zero.
        frm.IndicePK = 1
        frm.LarguraColunas = LarguraColunas
        frm.NomeColunas = NomeColunas
        frm.AlinhamentoColunas = AlinhamentoColunas
        frm.LarguraFormulario = 607
        frm.AlturaFormulario = 630
        ' Unlike the other lookups, success here is an OK dialog result; otherwise Id_Conta and
        ' Nome keep earlier values and False is returned.
        If frm.ShowDialog() = DialogResult.OK Then
            _id_conta = CInt(frm.Id_Pk)
            _nome = frm.Nome
            Retorna = True
        End If
        frm.Dispose()

        Return Retorna
    End Function
End Class
