''' <summary>
''' Lets the user pick a client in a lookup dialog and exposes the choice through read-only
''' properties. AbrePesquisa opens its own connection and lists clients above 200000 by name in
''' frmConsultaDiversos. It copies id, code and name of the pick, then closes the connection.
''' </summary>
Public Class PesquisaCliente

    Private _id_cliente As Integer
    Private _codigo As String
    Private _nome As String

    Public ReadOnly Property Id_Cliente() As Integer
        Get
            Return _id_cliente
        End Get
    End Property

    Public ReadOnly Property CodigoCliente() As String
        Get
            Return _codigo
        End Get
    End Property

    Public ReadOnly Property NomeCliente() As String
        Get
            Return _nome
        End Get
    End Property

    Public Function AbrePesquisa() As Boolean

        Dim sSQL As String
        Dim Retorna As Boolean = False

        Dim cn As OleDb.OleDbConnection = Nothing

        If AbreConexaoBancoDados(cn, True, Nothing) Then
            ' The two widths, names and alignments cover Nome and Codigo; IndicePK 2 points at
            ' Id_Cliente, the third selected column counted from zero.
            Dim LarguraColunas() As Integer = {430, 115}
            Dim NomeColunas() As String = {My.Resources.ALL_TIT_CLIENTE, _
                                   My.Resources.ALL_TIT_CODIGO}
            Dim AlinhamentoColunas() As HorizontalAlignment = _
                                    {HorizontalAlignment.Left, HorizontalAlignment.Right}

            sSQL = String.Format("SELECT Nome, Codigo, Id_Cliente " & _
                    "FROM Clientes WHERE Id_Cliente > {0} ORDER BY Nome", 200000)

            Dim frm As New frmConsultaDiversos
            frm.Text = My.Resources.ALL_TIT_CONSULTA_CLIENTES
            frm.ConexaoOleDB = cn
            frm.StringSQL = sSQL
            frm.IndicePK = 2
            frm.LarguraColunas = LarguraColunas
            frm.NomeColunas = NomeColunas
            frm.AlinhamentoColunas = AlinhamentoColunas
            frm.LarguraFormulario = 607
            frm.AlturaFormulario = 430
            frm.ShowDialog()

            ' A pick is recognised by a non-empty Codigo, not by the dialog result. With no pick
            ' the properties keep earlier values and False is returned, as it also is when no
            ' connection opens.
            If frm.Codigo <> String.Empty Then
                _id_cliente = CInt(frm.Id_Pk)
                _codigo = frm.Codigo
                _nome = frm.Nome
                Retorna = True
            End If
            frm.Dispose()

            cn.Close()

        End If

        Return Retorna
    End Function

End Class
