' Drives the order form's timers and lets items be moved between accounts by drag and drop. Timer1
' closes the form, Timer2 checks for pending orders and Timer3 rereads the order list, each on its
' own interval, and ZeraTimer restarts the countdown of Timer1 and Timer2. A drag stamps the
' source list's Tag with the current account id, and the drop reads that Tag back through the
' dragged item's own ListView to learn the origin account. The drop then asks permission, confirms
' with the user, moves the item in the database and on screen, and finally refreshes.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Partial Public Class frmComanda1
    Inherits System.Windows.Forms.Form

    'cn como objeto de conexão

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Enum members number from 0 upward in the order written, so xNome is 0 and xPreco is 3.
    ''' </summary>
    Private Enum lstViewProd
        xNome
        xIdProd
        xUnid
        xPreco
    End Enum

    Private Enum lstViewCmd
        xNome
        xQuant
        xPreco
        xValor
    End Enum

    ' declare our constants that we'll
    ' use as array subscripts:
    Private Enum TxtBox
        xCodProd
        xQuantid
        xPreco
    End Enum

    ' Posições do vetor aHabilita de ConfiguraBarraFerramentas.
    Private Enum eBARRA
        SALVAR
        REFRESCAR
        AJUDA
        ENVIAPEDIDOS
    End Enum

#End Region

#Region "Componentes de Ajuda Rapida"


    ''' <summary>
    ''' Values from 1 to 19 are raised to 20 seconds, so AtivaTimer2(5) gives an Interval of 20000
    ''' ms. Zero or a negative value leaves Timer2 untouched.
    ''' </summary>
    Private Sub AtivaTimer2(ByVal iTempoEnviarPedido As Integer)
        'AtivaTimer2 2, Tempo de inatividade verificando se tem pedidos para enviar para a cozinha, definido no MenuUsuario
        If iTempoEnviarPedido > 0 And iTempoEnviarPedido < 20 Then
            iTempoEnviarPedido = 20
        End If

        If iTempoEnviarPedido > 0 Then
            With Timer2
                .Enabled = True
                .Interval = iTempoEnviarPedido * 1000
                ' Tag keeps the interval in seconds, not milliseconds.
                .Tag = iTempoEnviarPedido
                .Start()
            End With
        End If
    End Sub

    ''' <summary>
    ''' The minimum here is 3 seconds, so AtivaTimer3(1) gives 3000 ms. Zero or a negative value
    ''' leaves Timer3 untouched.
    ''' </summary>
    Private Sub AtivaTimer3(ByVal iTempoRefrescar As Integer)
        'AtivaTimer3, Tempo para refrescar a listagem de produtos/contas/mesas
        If iTempoRefrescar > 0 And iTempoRefrescar < 3 Then
            iTempoRefrescar = 3
        End If

        If iTempoRefrescar > 0 Then
            With Timer3
                .Enabled = True
                .Interval = iTempoRefrescar * 1000
                .Tag = iTempoRefrescar
                .Start()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Acts only on a running timer, and Tag 0 then marks it as having no interval.
    ''' </summary>
    Private Sub DesativaTimer2()

        With Timer2
            If .Enabled Then
                .Stop()
                .Tag = 0
                .Enabled = False
            End If
        End With
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        'TImer1 sair do sistema após um determinado tempo definido em tempo_sair
        Me.Close()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'TImer2 verificar se tem pedidos pendentes e enviar para a cozinha
        'parametro 2 sem popup com aviso. baixado para nao atrapalhar o atendimento
        VerificaSeEnviaPedidosPendentes(2)
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        'TImer3 Refrescar a listagem de produtos/contas/mesas
        Call LerComanda(False)
    End Sub

    ''' <summary>
    ''' Stop then Start makes an enabled timer count its full interval again, so any call here
    ''' delays the next auto close and the next pending order check. Timers that are off stay off.
    ''' </summary>
    Private Sub ZeraTimer()
        With Timer1
            If .Enabled Then
                .Stop()
                .Start()
            End If
        End With
        With Timer2
            If .Enabled Then
                .Stop()
                .Start()
            End If
        End With
    End Sub

    Private Sub ListView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles Comanda_ListView.ItemDrag
        Dim lvOrigem As ListView
        'arrastando um item que nao é o produto
        If mbEditFlag = False Then
            If sender Is Nothing = True Then Exit Sub
            If Not TypeOf sender Is ListView Then Exit Sub
            If sender IsNot Comanda_ListView Then Exit Sub

            lvOrigem = CType(sender, ListView)
            ' The account is stamped on the list at drag start because the drop reads it from the
            ' item's own ListView.
            lvOrigem.Tag = mi_IdConta

            lvOrigem.DoDragDrop(e.Item, DragDropEffects.Move)
        End If

    End Sub

    Private Sub ListView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Comanda_ListView.DragEnter

        If sender Is Nothing Then Exit Sub
        If Not TypeOf sender Is ListView Then Exit Sub
        If sender IsNot Comanda_ListView Then Exit Sub

        'arrastando no local destino
        If e.Data.GetDataPresent(GetType(System.Windows.Forms.ListViewItem)) AndAlso ((e.AllowedEffect And DragDropEffects.Move) = DragDropEffects.Move) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ListView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Comanda_ListView.DragDrop
        Dim lvi As System.Windows.Forms.ListViewItem
        Dim ListView_Origem As ListView
        Dim ListView_Destino As ListView
        Dim sText As String
        Dim iIdContaOrig As Integer
        ' Index into maPermissao that gates item transfers.
        Const OPExcluir As Integer = 5

        On Error GoTo Erro_DragDrop
        'soltando o item sobre a coleção de produtos
        'ou item de produto
        If sender Is Nothing Then Exit Sub
        If Not TypeOf sender Is ListView Then Exit Sub
        If sender IsNot Comanda_ListView Then Exit Sub
        ListView_Destino = CType(sender, ListView)

        If maPermissao(OPExcluir) = False Then
            MessageBox.Show(My.Resources.F20_MSG_PERMISSAO_TRANSFERIR_ITENS, My.Resources.F20_TIT_PERMISSAO_NEGADA, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If e.Data.GetDataPresent(GetType(System.Windows.Forms.ListViewItem)) AndAlso ((e.AllowedEffect And DragDropEffects.Move) = DragDropEffects.Move) Then
            lvi = CType(e.Data.GetData(GetType(System.Windows.Forms.ListViewItem)), System.Windows.Forms.ListViewItem)
            ' The item may come from another form's list, so its Tag can hold a different account
            ' than mi_IdConta.
            iIdContaOrig = CType(lvi.ListView.Tag, Integer)

            If PermitidoTransfItensEntreContas(iIdContaOrig, mi_IdConta) = False Then
                Exit Sub
            End If

            ' A drop onto the same account moves nothing and only explains how dragging works.
            If iIdContaOrig = mi_IdConta Then
                sText = My.Resources.F20_MSG_INF_ARRASTE_E_SOLTE
                Call MessageBox.Show(sText, My.Resources.F20_TIT_TRANSF_ENTRE_CONTAS, MessageBoxButtons.OK)
            Else
                ' The format fills its placeholders with the origin account, the target account, a
                ' line break and the item's text, in that order.
                sText = String.Format(My.Resources.F20_MSG_CONF_TRANSF_ENTRE_CONTAS, iIdContaOrig, mi_IdConta, vbNewLine, lvi.Text)
                If MessageBox.Show(sText, My.Resources.F20_TIT_TRANSF_ENTRE_CONTAS, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                    ' The item's Tag is passed as an Integer id, and the screen changes only if
                    ' the database move returns True.
                    If ListViewDragDrop(m_Cn, CInt(lvi.Tag), mi_IdConta) Then
                        ListView_Origem = lvi.ListView
                        ' Clears the account stamped at drag start on the origin list.
                        ListView_Origem.Tag = -1

                        'adiciona ao lvcomanda
                        ListView_Origem.Items.Remove(lvi)
                        ListView_Destino.Items.Add(lvi)

                        ' The connection is closed before refreshing so that the refresh starts
                        ' from a closed state.
                        If m_Cn.State = ConnectionState.Open Then
                            m_Cn.Close()
                        End If

                        ' Runs the Refresh button's handler directly, with an empty EventArgs, to
                        ' reload the list.
                        Call Refrescar_ToolStripButton_Click(Refrescar_ToolStripButton, New System.EventArgs())
                        Me.BringToFront()
                        Me.Focus()
                    End If
                End If
            End If
        End If
        Exit Sub
' Any runtime error in the handler ends here, and its description is shown.
Erro_DragDrop:
        MessageBox.Show(Err.Description, My.Resources.F20_TIT_TRANSF_ENTRE_CONTAS, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Function PermitidoTransfItensEntreContas(ByVal Id_Conta_Orig As Integer, ByVal Id_Conta_Dest As Integer) As Boolean

        ' When the flag is off, every transfer is allowed without asking VerificaPermissao.
        If mbExigirSenhaExcluirProduto = True Then
            Dim objVerificaPermissao As New VerificaPermissao
            PermitidoTransfItensEntreContas = objVerificaPermissao.PermitidoTransfItensEntreContas(m_Cn, Id_Conta_Orig, Id_Conta_Dest)
        Else
            PermitidoTransfItensEntreContas = True
        End If
    End Function

#End Region


End Class
