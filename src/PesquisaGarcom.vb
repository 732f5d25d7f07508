''' <summary>
''' Lets the user pick a Garcons row with Id_Garcom above 0, listed by name in frmConsultaDiversos
''' over a connection opened and closed inside AbrePesquisa. Id and name of the pick are kept for
''' the read-only properties, and False is returned when no connection opens or nothing is picked.
''' </summary>
Public Class PesquisaGarcom

    Private _id_garcom As Integer
    Private _nome As String

    Public ReadOnly Property Id_Garçom() As Integer
        Get
            Return _id_garcom
        End Get
    End Property

    Public ReadOnly Property NomeGarçom() As String
        Get
            Return _nome
        End Get
    End Property

    Public Function AbrePesquisa() As Boolean

        Dim sSQL As String
        Dim Retorna As Boolean = False

        Dim cn As OleDb.OleDbConnection = Nothing

        If AbreConexaoBancoDados(cn, True, Nothing) Then
            Dim LarguraColunas() As Integer = {430, 115}
            Dim NomeColunas() As String = {Oper_String.FirstCharToUpper(My.Resources.F10_TIT_COL_GARCOM), _
                                   My.Resources.ALL_TIT_CODIGO}
            Dim AlinhamentoColunas() As HorizontalAlignment = {HorizontalAlignment.Left, HorizontalAlignment.Right}

            sSQL = "SELECT Nome, Id_Garcom FROM Garcons WHERE Id_Garcom > 0 ORDER BY Nome"

            Dim frm As New frmConsultaDiversos
            frm.Text = My.Resources.ALL_TIT_CONSULTA_GARCOM
            frm.ConexaoOleDB = cn
            frm.StringSQL = sSQL
            ' IndicePK 1 points at Id_Garcom, the second selected column counted from zero.
            frm.IndicePK = 1
            frm.LarguraColunas = LarguraColunas
            frm.NomeColunas = NomeColunas
            frm.AlinhamentoColunas = AlinhamentoColunas
            frm.LarguraFormulario = 607
            frm.AlturaFormulario = 430
            frm.ShowDialog()

            ' A pick is recognised by a non-empty Codigo; without one the properties keep their
            ' earlier values.
            If frm.Codigo <> String.Empty Then
                _id_garcom = CInt(frm.Id_Pk)
                _nome = frm.Nome
                Retorna = True
            End If
            frm.Dispose()

            cn.Close()
        End If
        Return Retorna
    End Function
End Class
