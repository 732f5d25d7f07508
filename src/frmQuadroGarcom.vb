' Lists the waiters from the Garcons table as large icons and, when one is picked by click or
' Enter, either opens the accounts board for that waiter or runs that waiter's product-sales
' summary report. The choice depends on Origem, which the caller must set before a selection is
' made. Load restores the saved window layout, then LerDados opens the connection, queries and
' fills the ListView through CarregaListView1 and IncluiItemsListView1. Closing saves the layout
' and disposes the form.
#Region "Imports"
Imports System.Data.OleDb
#End Region

Public Class frmQuadroGarcom

#Region "Declarações"
    Const kNomeTabela As String = "Garcons"
    Dim m_cn As OleDbConnection = Nothing
    ''' <summary>
    ''' Selection action: 0 opens the accounts board, 1 runs the report, and any other value makes a
    ''' selection do nothing.
    ''' </summary>
    Dim miOrigem As Integer = 0
    ''' <summary>
    ''' Default layout values. The same array is passed both to the read on load and to the save on
    ''' close.
    ''' </summary>
    Dim maDimensaoForm() As Integer = {50, 50, 340, 540}
#End Region

    Public WriteOnly Property Origem() As Integer
        Set(ByVal value As Integer)
            miOrigem = value
        End Set
    End Property

    Private Sub Formulario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' * Seta o o ícone
        Me.Icon = My.Resources.Garcom_ico

        ' * Lê configuração do formulário
        ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

        ' * Se o form estiver maximizado
        If Me.WindowState = FormWindowState.Maximized Then
            ' A maximized restored state is forced back to Normal, so the form always opens in a
            ' normal window.
            Me.WindowState = FormWindowState.Normal
        End If

        LerDados()
    End Sub

    Private Sub frmQuadroGarcom_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' * Salva as configurações do formulário
        ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)
        ' Disposing here means a closed instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub Formulario_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' * Verifica o Shortcut
        If e.KeyCode.Equals(Keys.Escape) OrElse e.KeyCode.Equals(Keys.F10) Then
            Me.Close()
        End If
    End Sub

    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        ' * Help do formulário
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, _
                      HelpNavigator.KeywordIndex, My.Resources.HLP_Selecao_Garcom_Foto)
    End Sub

    Private Sub LerDados()
        Try
            ' The Finally block still runs when this exits early, so Close is called on every
            ' path.
            If Not AbreConexaoBancoDados(m_cn, True, Nothing) Then Exit Sub

            ' * Lê os dados do Banco de Dados
            Dim mSQL As String
            ' Ids of zero or below are left out, and sorting by Nome makes the icons appear in
            ' alphabetical order.
            mSQL = String.Format("SELECT Id_Garcom, " &
                                        "Nome, " &
                                        "Foto, " &
                                        "Sexo " &
                                 "FROM {0} " &
                                 "WHERE Id_Garcom > 0 " &
                                 "ORDER BY Nome", kNomeTabela)
            Dim dt As DataTable = GetDataTable(m_cn, mSQL)

            ' * Carrega o ListView1, inclui itens do DataTable
            CarregaListView1(dt)

            ' * Libera os recursos utilizado
            dt.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmQuadroGarcom.LerDados")
        Finally
            m_cn.Close()
        End Try
    End Sub

    Private Sub CarregaListView1(ByRef dt As DataTable)
        ' Any error is skipped and execution continues, so a missing image list leaves the list
        ' cleared without an error message.
        On Error Resume Next

        With ListView1
            ' * Limpa
            .Clear()

            ' * Atributos
            .LargeImageList = MDIParent1.ImageList_FotoGarcons
            .View = View.LargeIcon

            ' * Inclui os itens no ListView1
            IncluiItemsListView1(dt)
        End With
    End Sub

    Private Sub IncluiItemsListView1(ByVal dt As DataTable)
        On Error Resume Next

        With ListView1
            Dim iviTemp As ListViewItem
            Dim sFoto As String
            Dim dr As DataRow

            ' Example: Foto "  " trims to empty, Sexo "m" uppercases to "M" and gets image 0. Any
            ' other Sexo, including empty, gets image 1. A non-empty Foto is used as the image
            ' key.
            For Each dr In dt.Rows
                iviTemp = New ListViewItem(dr("Nome").ToString)

                ' ** Verifica a key da Imagem
                sFoto = dr("Foto").ToString
                sFoto = sFoto.Trim
                If sFoto.Length = 0 Then
                    If dr("Sexo").ToString.ToUpper = "M" Then
                        iviTemp.ImageIndex = 0
                    Else
                        iviTemp.ImageIndex = 1
                    End If
                Else
                    ' Id_Garcom goes into Tag, and the click handler later reads it back with
                    ' CInt.
                    iviTemp.ImageKey = sFoto
                End If

                ' ** Id_Garcom
                iviTemp.Tag = dr("Id_Garcom")

                ' ** Adiciona o Item
                .Items.Add(iviTemp)
            Next
        End With
    End Sub

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        Try
            ' With no item selected SelectedItems(0) throws, and the Catch ends the click
            ' without any action or message.
            Dim miId_Garcom As Integer = CInt(ListView1.SelectedItems(0).Tag)
            Dim msNome_Garcom As String = ListView1.SelectedItems(0).Text.Trim

            If miOrigem = 0 Then
                Me.SendToBack()

                ' * Chama o Form do Quadro
                With frmQuadroContas
                    ' A new board is given its parent and data before Show. An open, enabled board
                    ' is re-pointed and refreshed in place. A disabled one only comes to the
                    ' front, still showing its current waiter.
                    If Not .Created Then
                        .MdiParent = MDIParent1
                        .Origem = 2
                        .Id_Garçom = miId_Garcom
                        .Nome_Garçom = msNome_Garcom
                        .Show()
                    ElseIf .Enabled Then
                        .Origem = 2
                        .Id_Garçom = miId_Garcom
                        .Nome_Garçom = msNome_Garcom
                        .ApresentaDadosGarcom()
                    End If

                    .BringToFront()
                    .Focus()
                End With

            ElseIf miOrigem = 1 Then
                ' * Gera o Relatório
                With New RelatoriosA4
                    .RelatorioResumoProdutosVendidosGarcom(miId_Garcom, msNome_Garcom)
                End With
            End If

        Catch ex As Exception
            ' Errors from opening the board or from the report are shown only when an item was
            ' actually selected.
            If ListView1.SelectedItems.Count > 0 Then MessageBox.Show(ex.Message, "frmQuadroGarcom.ListView1_Click")
        End Try
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyValue = Keys.Enter Then
            ' Enter reuses the click handler, so the keyboard follows the same selection and
            ' Origem rules.
            ListView1_Click(sender, New EventArgs())
        End If
    End Sub

End Class
