' Checks stock before an item is added, sends pending orders through Relatorios, and asks for an
' observation on the item just added. The order list is reloaded around the send so the Send
' button reflects what is still pending.
Option Strict On
Option Explicit On

Imports Comanda.Oper_Dados
Imports Comanda.Converte
Imports Comanda.Oper_Diversas
Imports Comanda.Oper_Conta
Imports Comanda.Oper_Registros
Imports System.Drawing.Drawing2D

Partial Public Class frmComanda1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Available stock is the product's Estoque minus the quantity already on accounts. With stock
    ''' 10 and 7 in use, 3 remain: entering 4 is refused, 3 is accepted, and 0 or less remaining
    ''' refuses any quantity.
    ''' </summary>
    Private Function ExisteEstoque() As Boolean
        ExisteEstoque = True
        Dim dSaldoEstoque As Double
        dSaldoEstoque = CToDbl(mdtProduto.Rows(0).Item("Estoque"))
        Dim iIdProduto As Integer
        iIdProduto = CToInt(CodigoProduto_TextBox.Text, 0)
        dSaldoEstoque -= QuantidadeProdutoComanda(m_Cn, iIdProduto)
        If dSaldoEstoque <= 0 Then
            MessageBox.Show(My.Resources.F20_MSG_SEM_SALDO_ESTOQUE & Space(1) & dSaldoEstoque.ToString, My.Resources.F20_TIT_SEM_SALDO_ESTOQUE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ExisteEstoque = False
        Else
            If CToDbl(Quantidade_TextBox.Text) > dSaldoEstoque Then
                MessageBox.Show(My.Resources.F20_MSG_SALDO_ESTOQUE_INSUF & Space(1) & dSaldoEstoque.ToString, My.Resources.F20_TIT_SEM_SALDO_ESTOQUE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ExisteEstoque = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Reloads first so TemPedidosEnviar sees current data. The button stays disabled during the
    ''' send and afterwards reflects the orders still pending.
    ''' </summary>
    Private Sub VerificaSeEnviaPedidosPendentes(Optional ByVal origem As Integer = 1)
        LerComanda(False)
        If TemPedidosEnviar() Then
            EnviaPedidos_ToolStripButton.Enabled = False
            Dim rRotinas As New Relatorios
            rRotinas.EnviaPedidoProdutos(mi_IdConta, msNomeConta, mi_IdGarcom, msNomeGarcom, mbShowMsgPedidoNaoEnviado, origem)
            rRotinas = Nothing
            LerComanda(False)
            m_Inicial.MensStatusBar(Space(1) & My.Resources.F20_MSG_PEDIDOS_ENVIADOS)
            EnviaPedidos_ToolStripButton.Enabled = TemPedidosEnviar()
        End If
    End Sub

    ''' <summary>
    ''' Takes dt's row at mDtComanda's last index, so dt must hold the newly added item at that
    ''' position.
    ''' </summary>
    Private Sub ObservPedidoEnviar(ByVal dt As DataTable)
        'Verifica se solicita informaçao sobre o produto incluido na comanda, para enviar ao KDS
        With dt.Rows(mDtComanda.Rows.Count - 1)  'A ultima linha acabada de ser incluida
            If .Field(Of Boolean)("EnviarPedido") = True AndAlso .Field(Of Boolean)("ObsPedido") = True Then
                Dim f As New frmObservarPedido
                f.ConexaoOleDB = m_Cn
                f.IdGrupo = .Field(Of Integer)("Id_Grupo")
                f.NomeProduto = .Item("Nome").ToString
                If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'Grava a observaçao
                    Dim sObserv As String = f.Observacao
                    Dim sSQL As String = "UPDATE Comanda SET ObservPedido = @Obs WHERE Id = @Id"
                    ExecutaSQL(m_Cn, sSQL, "@Obs", sObserv, "@Id", .Item("Id"))
                End If
                f.Dispose()
            End If
        End With
    End Sub

End Class
