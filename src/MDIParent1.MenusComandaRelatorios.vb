' Wires the MDI parent's menu items and toolbar buttons to the rest of the application. Each
' handler either shows a shared default form instance as an MDI child, setting its properties
' before Show, or creates a Relatorios or RelatoriosA4 object and calls one report method on it.
' Most Relatorios calls receive the checked state of NoMonitor_ToolStripMenuItem, and toolbar
' buttons reuse the menu handlers through PerformClick. TemFormCriado and TemFormMaximizado keep
' several windows from opening while frmQuadroContas or frmQuadroGarcomContas is open or
' maximized. Toolbar and status bar changes set flags that SalvaConfigurações later writes to the
' database, and the licence properties show or hide a warning label and, near expiry, a modal
' dialog that can end the application.
imports Comanda.VerificaLicença
Imports System.IO
Imports System.Data.OleDb

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Closes the waiter-account board first, so this board and that one are not open at the same
  ''' time. Origem 0 and Id_Garçom 0 select the mode named in the existing comment, and the
  ''' logged-in user's name goes into Nome_Garçom.
  ''' </summary>
  Private Sub ComandaOperador_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ComandaContas_ToolStripMenuItem.Click
    If frmQuadroGarcomContas.Created Then frmQuadroGarcomContas.Close()

    With frmQuadroContas
      .MdiParent = Me
      .Origem = 0  '  gestão de conta por garçom
      .Id_Garçom = 0
        .Nome_Garçom = gsNomeUsuario
        ' Show does not change WindowState, so a minimized board is restored first; otherwise the
        ' click would leave it as an icon.
        If .WindowState = FormWindowState.Minimized Then .WindowState = FormWindowState.Normal
      .Show()
    End With
  End Sub

  ''' <summary>
  ''' Mirror of the account board handler: it closes frmQuadroContas, then shows the waiter-account
  ''' board on the same default instance each time.
  ''' </summary>
  Private Sub ComandaGarconContas_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ComandaGarcomContas_ToolStripMenuItem.Click
    If frmQuadroContas.Created Then frmQuadroContas.Close()

    With frmQuadroGarcomContas
      .MdiParent = Me
        If .WindowState = FormWindowState.Minimized Then .WindowState = FormWindowState.Normal
        .Show()
    End With

  End Sub

  ''' <summary>
  ''' Same test as TemFormMaximizado for frmQuadroContas, plus TemFormCriado for
  ''' frmQuadroGarcomContas. The click does nothing while the account board is maximized or the
  ''' waiter-account board exists at all.
  ''' </summary>
  Private Sub SelecaoGarcomFoto_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SelecaoGarcomFoto_ToolStripMenuItem.Click
    If frmQuadroContas.Created AndAlso frmQuadroContas.WindowState = FormWindowState.Maximized Then
      Exit Sub
    End If
    If frmQuadroGarcomContas.Created Then
      Exit Sub
    End If
    With frmQuadroGarcom
      .MdiParent = Me
      .Show()
    End With
  End Sub

  Private Sub SelecaoNumGarcomConta_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SelecaoNumGarcomConta_ToolStripMenuItem.Click
    ' Returns silently, with no message, whenever either account board is open.
    If Me.TemFormCriado Then
      Exit Sub
    End If

    With frmSelecNumGarcomConta
      .MdiParent = Me
      .Show()
    End With

  End Sub

    ''' <summary>
    ''' Uses the same guard as the handler above, so waiter selection by code is only offered when
    ''' neither account board exists.
    ''' </summary>
    Private Sub SelecaoGarcomCodigo_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SelecaoGarcomCodigo_ToolStripMenuItem.Click
        If Me.TemFormCriado Then
            Exit Sub
        End If
        With frmSelecaoGarcom
            .MdiParent = Me
            .Show()
        End With
    End Sub


    ''' <summary>
    ''' Both guards must pass. The client board then opens as a child of this window.
    ''' </summary>
    Private Sub ComandaGarcomCliente_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ComandaGarcomClientesCC_ToolStripMenuItem.Click
        If Me.TemFormCriado Then Exit Sub
        If Me.TemFormMaximizado Then Exit Sub

        With frmQuadroGarcomClientes
            .MdiParent = Me
            If .WindowState = FormWindowState.Minimized Then .WindowState = FormWindowState.Normal
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' Both client-board handlers configure the same frmQuadroClientes default instance and differ
    ''' only in Origem: 4 here, 5 for home delivery. frmQuadroClientes decides what each value
    ''' changes.
    ''' </summary>
    Private Sub ComandaCliente_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ComandaClienteCC_ToolStripMenuItem.Click
        If Me.TemFormCriado Then Exit Sub
        If Me.TemFormMaximizado Then Exit Sub

        With frmQuadroClientes
            .MdiParent = Me
            .Origem = 4
            If .WindowState = FormWindowState.Minimized Then .WindowState = FormWindowState.Normal
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' Same as the handler above but with Origem 5. Because the instance is shared, this value
    ''' replaces whatever Origem the other handler left while the form stays open.
    ''' </summary>
    Private Sub QuadroClientesEntregaEmDomicilio_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles QuadroClientesEntregaEmDomicilio_ToolStripMenuItem.Click
        If Me.TemFormCriado Then Exit Sub
        If Me.TemFormMaximizado Then Exit Sub

        With frmQuadroClientes
            .MdiParent = Me
            .Origem = 5
            If .WindowState = FormWindowState.Minimized Then .WindowState = FormWindowState.Normal
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' Only blocked by a maximized board; an open, normal-sized board does not stop the transfer
    ''' window.
    ''' </summary>
    Private Sub TransfereItem_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles TransfereItem_ToolStripMenuItem.Click
        If Me.TemFormMaximizado Then
            Exit Sub
        End If

    With frmTransfereItens
      .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            ' Focus is set after Show because a control can only take focus once its form is
            ' visible.
            Call .CodigoConta1_TextBox.Focus()
        End With

    End Sub

  ''' <summary>
  ''' Same pattern as the item transfer, with Origem 1 passed to the account transfer form before it
  ''' is shown.
  ''' </summary>
  Private Sub TransfereConta_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles TransfereConta_ToolStripMenuItem.Click
        If Me.TemFormMaximizado Then
            Exit Sub
        End If

        With frmTransfereConta
            .MdiParent = Me
            .Origem = 1
            .WindowState = FormWindowState.Normal
            .Show()
            Call .CodigoConta1_TextBox.Focus()
        End With

    End Sub

    ''' <summary>
    ''' Opens the deactivated-accounts board unless an account board is maximized, restoring it if
    ''' minimized.
    ''' </summary>
    Private Sub QuadroContasDesativadas_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles QuadroContasDesativadas_ToolStripMenuItem.Click
        If Me.TemFormMaximizado Then
            Exit Sub
        End If

        With frmQuadroDesativadas
            .MdiParent = Me
            If .WindowState = FormWindowState.Minimized Then .WindowState = FormWindowState.Normal
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' True when either account board exists and is maximized. AndAlso reads WindowState only for a
    ''' board whose Created is already true.
    ''' </summary>
    Private Function TemFormMaximizado() As Boolean
        TemFormMaximizado = (frmQuadroContas.Created AndAlso frmQuadroContas.WindowState = FormWindowState.Maximized) _
                                OrElse (frmQuadroGarcomContas.Created AndAlso frmQuadroGarcomContas.WindowState = FormWindowState.Maximized)
    End Function

    ''' <summary>
    ''' True while either account board has been created and not yet closed, whatever its window
    ''' state.
    ''' </summary>
    Private Function TemFormCriado() As Boolean
        TemFormCriado = frmQuadroContas.Created OrElse frmQuadroGarcomContas.Created
    End Function

  ''' <summary>
  ''' Flips the check mark that every Relatorios handler below passes on. It then queues an Alt key
  ''' sequence with SendKeys, which goes to whichever window holds focus.
  ''' </summary>
  Private Sub NoMonitor_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles NoMonitor_ToolStripMenuItem.Click
    NoMonitor_ToolStripMenuItem.Checked = Not NoMonitor_ToolStripMenuItem.Checked
    Call SendKeys.Send("%(AR)")
  End Sub

  ''' <summary>
  ''' Each report handler builds a fresh Relatorios object inside With, calls a single method on it,
  ''' and keeps no reference afterwards.
  ''' </summary>
  Private Sub Relatorio_AcumuladoNoCaixa_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relatorio_AcumuladoNoCaixa_ToolStripMenuItem.Click
    With New Relatorios
            Call .RelatorioAcumuladoCaixa(NoMonitor_ToolStripMenuItem.Checked)
    End With
  End Sub

    ''' <summary>
    ''' The first argument is the only difference between the daily item (1) and the monthly item
    ''' (2).
    ''' </summary>
    Private Sub Relatorio_FaturamentoDiario_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relatorio_FaturamentoDiario_ToolStripMenuItem.Click
        With New Relatorios
            Call .RelatorioResumoFaturamento(1, NoMonitor_ToolStripMenuItem.Checked)
        End With
    End Sub

    Private Sub Relatorio_FaturamentoMensal_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relatorio_FaturamentoMensal_ToolStripMenuItem.Click
        With New Relatorios
            Call .RelatorioResumoFaturamento(2, NoMonitor_ToolStripMenuItem.Checked)
        End With
    End Sub

    ''' <summary>
    ''' The same 1 and 2 convention repeats here and in the next handler for the per-waiter summary.
    ''' </summary>
    Private Sub Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem.Click
        With New Relatorios
            Call .RelatorioResumoGarcom(1, NoMonitor_ToolStripMenuItem.Checked)
        End With
    End Sub

    Private Sub Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem.Click
        With New Relatorios
            Call .RelatorioResumoGarcom(2, NoMonitor_ToolStripMenuItem.Checked)
        End With
    End Sub

  ''' <summary>
  ''' Per-account summary: 1 for the daily item, 2 for the monthly item, as in the handlers above.
  ''' </summary>
  Private Sub Relatorio_ResumoDiarioPorConta_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relatorio_ResumoDiarioPorConta_ToolStripMenuItem.Click
    With New Relatorios
            Call .RelatorioResumoConta(1, NoMonitor_ToolStripMenuItem.Checked)
    End With
  End Sub

  Private Sub Relatorio_ResumoMensalPorConta_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relatorio_ResumoMensalPorConta_ToolStripMenuItem.Click
    With New Relatorios
            Call .RelatorioResumoConta(2, NoMonitor_ToolStripMenuItem.Checked)
    End With
  End Sub

    ''' <summary>
    ''' Delivery fee summary takes only the NoMonitor flag.
    ''' </summary>
    Private Sub ResumoTaxaEntrega_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ResumoTaxaEntrega_ToolStripMenuItem.Click
        With New Relatorios
            Call .RelatorioResumoTaxaEntrega(NoMonitor_ToolStripMenuItem.Checked)
        End With
    End Sub

    ''' <summary>
    ''' Totals of open accounts follow the same single-call pattern with the NoMonitor flag.
    ''' </summary>
    Private Sub Relatorio_TotaisDasContas_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Relatorio_TotaisDasContas_ToolStripMenuItem.Click
        With New Relatorios
            Call .RelatorioTotalContaAbertas(NoMonitor_ToolStripMenuItem.Checked)
        End With
    End Sub

  ''' <summary>
  ''' Tax summary, again with only the NoMonitor flag.
  ''' </summary>
  Private Sub Relatorio_ResumoDosImpostos_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relatorio_ResumoDosImpostos_ToolStripMenuItem.Click
    With New Relatorios
            Call .RelatorioResumoImpostos(NoMonitor_ToolStripMenuItem.Checked)
    End With
  End Sub

  ''' <summary>
  ''' Reuses the account board with Origem 99, which the existing comment names, and a fixed caption
  ''' in Nome_Garçom. Unlike the account handler above, it neither closes the waiter-account board
  ''' nor checks the guards.
  ''' </summary>
  Private Sub EmissaoCupomDaConta_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles EmissaoCupomDaConta_ToolStripMenuItem.Click
    With frmQuadroContas
      .MdiParent = Me
      .Origem = 99   '  emissão do cupom da conta
      .Id_Garçom = 0
      .Nome_Garçom = "Emissão do cupom da conta"
      If .WindowState = FormWindowState.Minimized Then .WindowState = FormWindowState.Normal
      .Show()
    End With

  End Sub

  ''' <summary>
  ''' RelatoriosA4 methods take no NoMonitor flag. The Boolean here chooses whether costs are
  ''' included, as the two comments state.
  ''' </summary>
  Private Sub ResumoProdutosVendidos_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relatorio_ResumoProdutosVendidos_ToolStripMenuItem.Click
    With New RelatoriosA4
      Call .RelatorioResumoProdutosVendidos(False)  ' Resumo dos produtos SEM custos
    End With
  End Sub

  Private Sub Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Relatorio_ResumoProdutosVendidosCustos_ToolStripMenuItem.Click
    With New RelatoriosA4
      Call .RelatorioResumoProdutosVendidos(True)  ' Resumo dos produtos com custos
    End With

  End Sub

  ''' <summary>
  ''' Day-by-day billing report, called with no arguments.
  ''' </summary>
  Private Sub RelatorioFaturamentoDiaADia_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelatorioFaturamentoDiaADia_ToolStripMenuItem.Click
    With New RelatoriosA4
      Call .RelatorioFaturamentoDiaDia()
    End With
  End Sub

    ''' <summary>
    ''' Reuses the frmQuadroGarcom default instance with Origem 1. While that instance stays open,
    ''' the value remains set for the photo-selection handler, which does not reset it.
    ''' </summary>
    Private Sub RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem.Click
        With frmQuadroGarcom
            .MdiParent = Me
            .Origem = 1
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Client registration opens in normal size as an MDI child.
    ''' </summary>
    Private Sub CadastroDeClientesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroDeClientes_ToolStripMenuItem.Click
        With frmCadastroClientes
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Current-account maintenance opens in normal size as an MDI child.
    ''' </summary>
    Private Sub ManutencaoContaCorrente_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManutencaoContaCorrente_ToolStripMenuItem.Click
        With frmContaCorrente
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' The statement receives the checked state of the first balance-update menu item, so the menu
    ''' state decides how it runs.
    ''' </summary>
    Private Sub ExtratoContaCorrente_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExtratoContaCorrente_ToolStripMenuItem.Click
        With New RelatoriosA4
            .ExtratoContaCorrente(AtualizaSaldoContaCorrente1_ToolStripMenuItem.Checked)
        End With
    End Sub

    ''' <summary>
    ''' Balance report for current accounts, called with no arguments.
    ''' </summary>
    Private Sub RelatórioSaldoCCorrente_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatorioSaldoCC_ToolStripMenuItem.Click
        With New RelatoriosA4
            .RelatorioSaldoContaCorrente()
        End With
    End Sub

    ''' <summary>
    ''' The two balance-update items differ only in the Boolean passed to AtualizaSaldosTodoCC and
    ''' in the keystrokes sent afterwards. DoEvents lets pending window messages run before SendKeys
    ''' queues keys to the focused window.
    ''' </summary>
    Private Sub AtualizaSaldoCC_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AtualizaSaldoContaCorrente1_ToolStripMenuItem.Click
        Call AtualizaSaldosTodoCC(Nothing, True)
        Call My.Application.DoEvents()
        Call SendKeys.Send("%" & My.Resources.F50_SEND_KEY_ATUAL_CC)
    End Sub

    ''' <summary>
    ''' Same as the handler above but with False and a different key sequence.
    ''' </summary>
    Private Sub AtualizaSaldoContaCorrente_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AtualizaSaldoContasCorrente2_ToolStripMenuItem.Click
        Call AtualizaSaldosTodoCC(Nothing, False)
        Call My.Application.DoEvents()
        Call SendKeys.Send("%(oS)")
    End Sub

    ''' <summary>
    ''' Stock entry postings open in normal size as an MDI child.
    ''' </summary>
    Private Sub LancamentosDeEntradaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LancamentosDeEntrada_ToolStripMenuItem.Click
        With frmLancEntradaEstoque
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Only users whose gidNivel is below 2 get the grid; for anyone else the click does nothing.
    ''' </summary>
    Private Sub ManutencaoDosSaldosEstoque_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManutencaoDosSaldosEstoque_ToolStripMenuItem.Click
        If gidNivel < 2 Then
            Dim frmTabela As frmTabelaGrade
            Dim bitmaptmp As Bitmap
            Dim posTop, posLeft, contRep As Integer

            contRep = 0
            posLeft = 0
            posTop = 0

            ' Scans open grids tagged "estoque". A minimized one is restored and shown instead of
            ' creating another. The position of the first one found is kept for cascading. Finding
            ' a fourth stops here, so at most four stock grids are open.
            For Each f As frmTabelaGrade In Application.OpenForms.OfType(Of frmTabelaGrade)()
                If f.Tag.ToString.Equals("estoque") Then
                    contRep = contRep + 1
                    If f.WindowState = FormWindowState.Minimized Then
                        f.WindowState = FormWindowState.Normal
                        f.Show()
                        Exit Sub
                    End If
                    If contRep = 1 Then
                        posTop = f.Top
                        posLeft = f.Left
                    End If
                    If contRep >= 4 Then
                        Exit Sub
                    End If
                End If
            Next

            ' Builds a new grid tagged "estoque" so the scan above counts it on later clicks.
            frmTabela = New frmTabelaGrade
            frmTabela.Tag = "estoque"
            frmTabela.Tabela = "Produtos"
            ' Only products with ControlarEstoque set are listed, each joined to its unit of
            ' measure and ordered by name.
            frmTabela.StrSql = "SELECT p.Id_Produto, p.Nome, u.Unidade, p.Estoque, p.PrecoCusto, p.EstoqueMinimo, p.EstoqueMaximo " & _
                          "FROM Produtos AS p " & _
                          "INNER JOIN Unidade_Medidas AS u ON u.Id_Un = p.Id_Un " & _
                          "WHERE p.ControlarEstoque " & _
                          "ORDER BY p.Nome;"
            ' Id_Produto is passed both as the key column and as the only read-only column, so it
            ' cannot be edited in the grid.
            frmTabela.oChavePrimaria = {"Id_Produto"}
            frmTabela.oColunasReadOnly = {"Id_Produto"}
            frmTabela.MdiParent = Me
            frmTabela.Text = My.Resources.F02_MANUT_SALDOESTOQUE
            frmTabela.ChaveAjuda = My.Resources.HLP_Manutencao_Saldos_Estoque
            frmTabela.LarguraFormulario = 910
            frmTabela.AlturaFormulario = 420
            ' The form icon comes from the clicked menu item's image, so sender must be a
            ' ToolStripMenuItem whose Image is a Bitmap.
            bitmaptmp = CType(CType(sender, ToolStripMenuItem).Image, Bitmap)
            frmTabela.Icon = IconeDoBitmap(bitmaptmp)
            frmTabela.Show()
            ' Position is set after Show, so it replaces the location given when the child is
            ' shown. Example: two grids open, the first at Top 100 and Left 80, give the new one
            ' Top 180 and Left 180. If no grid is open, or the first sits at Top 0, the default
            ' position stays.
            If posTop > 0 Then
                frmTabela.Top = posTop + contRep * 40
                frmTabela.Left = posLeft + contRep * 50
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inventory report, called with no arguments.
    ''' </summary>
    Private Sub Inventario_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Relatorio_Inventario_ToolStripMenuItem.Click
        With New RelatoriosA4
            .RelatorioInventario()
        End With
    End Sub

    ''' <summary>
    ''' Report of quantities to buy, called with no arguments.
    ''' </summary>
    Private Sub RelatorioQuantidadeAComprar_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatorioQuantidadeAComprar_ToolStripMenuItem.Click
        With New RelatoriosA4
            .RelatorioQuantidadeAComprar()
        End With
    End Sub

  ''' <summary>
  ''' Visibility follows the item's Checked state. The flag tells SalvaConfigurações to store the
  ''' choice for this user.
  ''' </summary>
  Private Sub ToolBarToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ToolBar_ToolStripMenuItem.Click
    Me.ToolStrip.Visible = me.ToolBar_ToolStripMenuItem.Checked
          bHouveAltMenuTool = True
 End Sub

  ''' <summary>
  ''' Showing the status bar reconfigures it through ConfiguraStatusStrip; hiding it stops Timer1.
  ''' </summary>
  Private Sub StatusBarToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles StatusBar_ToolStripMenuItem.Click
    Me.StatusStrip.Visible = me.StatusBar_ToolStripMenuItem.Checked
          bHouveAltMenuTool = True
          If StatusStrip.Visible Then
              ConfiguraStatusStrip()
          Else
              Timer1.Enabled = False
          End If
  End Sub

    '------ ----------------------------------------------------------------------------------------
    Private Sub AjudaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndiceAjuda_ToolStripMenuItem.Click, BuscaAjuda_ToolStripMenuItem.Click, Conteudo_ToolStripMenuItem.Click
        ' One handler serves three help items and branches on the sender's Name. Renaming a menu
        ' item makes its case match nothing, and the click then does nothing.
        If File.Exists(gsHelpFile) Then

            Select Case CType(sender, ToolStripMenuItem).Name

                Case "Conteudo_ToolStripMenuItem"
                    Help.ShowHelp(Me, gsHelpFile)
                Case "BuscaAjuda_ToolStripMenuItem"
                    ' Find with an empty keyword opens the help search with no search term filled
                    ' in.
                    Help.ShowHelp(Me, gsHelpFile, HelpNavigator.Find, "")
                Case "IndiceAjuda_ToolStripMenuItem"
                    Help.ShowHelpIndex(Me, gsHelpFile)

            End Select

        Else
            ' The message includes the expected path so the user can see where the help file was
            ' looked for.
            MessageBox.Show(My.Resources.F02_NOTFINDFILEHELP & vbCrLf & gsHelpFile, "Ajuda", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    '------ ----------------------------------------------------------------------------------------
    Private Sub Registro_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Registro_ToolStripMenuItem.Click
        ' With On Error Resume Next, a failure anywhere below is skipped. If the dialog fails to
        ' open, resDialog keeps its default None and no licence check follows.
        On Error Resume Next

        Dim resDialog As DialogResult

        With frmAtivarRegistro
            .IdAplicativo = 210
            .Text = .Text & Space(1) & My.Application.Info.Title
            .Cancelar_Button.Text = My.Resources.F02_CANCELAR
            resDialog = .ShowDialog(Me)
            ' Disposing the default instance means the next click gets a fresh form, so the
            ' application title is not appended to the caption twice.
            .Dispose()
        End With

        ' Yes from the activation dialog triggers a new licence check. A passing check updates the
        ' Comanda menus from gbLicencaVencida; a failing one ends the application.
        If resDialog = DialogResult.Yes Then
            If ConfereLicenciamento() Then
                Call DesativaMenuComanda(gbLicencaVencida)
            Else
                Application.Exit()
            End If
        End If

    End Sub

    '------ ----------------------------------------------------------------------------------------
    Private Sub Atualizacao_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Atualizacao_ToolStripMenuItem.Click
        Dim UrlString As String

        Try
            ' Nothing happens unless the user confirms with OK.
            If MessageBox.Show(My.Resources.F02_CONF_ATUALIZACAO, My.Resources.F02_TIT_CONF_ATUALIZACAO, MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
                UrlString = String.Format("http://{0}/vbnet/Comanda.application", "www.fornecedor.example")
                ' Opens the update page in Internet Explorer, falls back to Edge, and finally to
                ' Help.ShowHelp with the URL.
                Try
                    Process.Start("IExplore.exe", UrlString)
                Catch ex As Exception
                    Try
                        Process.Start("msedge.exe", UrlString)
                    Catch exp As Exception
                        Help.ShowHelp(Me, UrlString)
                    End Try
                End Try
                ' Once a launch is attempted, the application closes through the exit menu item's
                ' own handler.
                Call Sair_ToolStripMenuItem.PerformClick()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    '------ ----------------------------------------------------------------------------------------
    Private Sub SobreAplicativo_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SobreAplicativo_ToolStripMenuItem.Click
        ' The About box opens as a modal dialog owned by this window.
        frmAboutBox.ShowDialog(Me)
    End Sub
    '------ ----------------------------------------------------------------------------------------
    Private Sub ComunicaçãoAndroidToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComunicaçãoAndroid_ToolStripMenuItem.Click
        ' Shown without MdiParent, so this window floats outside the MDI area.
        ComunicacaoSocket.Show()
    End Sub
    '------ ----------------------------------------------------------------------------------------
    Private Sub PedidosNoMonitorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PedidosNoMonitor_ToolStripMenuItem.Click
        ' Also shown without MdiParent, as a separate top-level window.
        PedidosMonitor.Show()
    End Sub
    '------ ----------------------------------------------------------------------------------------
    Private Sub CadastroDeDispositivosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastrodeDispositivos_ToolStripMenuItem.Click
        ' Device registration opens in normal size as an MDI child.
        With frmCadastroDispositivos
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
        End With
    End Sub

    Private Sub PortaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Porta_ToolStripMenuItem.Click
        ' Port settings open in normal size as an MDI child.
        With frmPortaIP
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Each toolbar button forwards to a menu item with PerformClick, so the button runs that
    ''' item's handler and its guards.
    ''' </summary>
    Private Sub CadastroContas_ToolStripButton_Click(sender As Object, e As EventArgs) Handles Contas_ToolStripButton.Click
        Call CadastroContas_ToolStripMenuItem.PerformClick()
    End Sub

    Private Sub CadastroProdutos_ToolStripButton_Click(sender As Object, e As EventArgs) Handles Produtos_ToolStripButton.Click
        Call CadastroProdutos_ToolStripMenuItem.PerformClick()
    End Sub

    Private Sub CadastroGarcons_ToolStripButton_Click(sender As Object, e As EventArgs) Handles Garcons_ToolStripButton.Click
        Call CadastroGarcons_ToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ComandaContas_ToolStripButton_Click(sender As Object, e As EventArgs) Handles ComandaContas_ToolStripButton.Click
        Call ComandaContas_ToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ComandaGarcom_ToolStripButton_Click(sender As Object, e As EventArgs) Handles ComandaGarcom_ToolStripButton.Click
        ' Forwards to the waiter-account board item, which closes the account board first.
        Call ComandaGarcomContas_ToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Print1_ToolStripButton_Click(sender As Object, e As EventArgs) Handles Print1_ToolStripButton.Click
        ' Print buttons forward to the cash total report and the daily billing report.
        Call Relatorio_AcumuladoNoCaixa_ToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Print2_ToolStripButton_Click(sender As Object, e As EventArgs) Handles Print2_ToolStripButton.Click
        Call Relatorio_FaturamentoDiario_ToolStripMenuItem.PerformClick()
    End Sub

    Private Sub CupomConta_ToolStripButton_Click(sender As Object, e As EventArgs) Handles CupomConta_ToolStripButton.Click
        ' Forwards to the receipt item, which opens the account board with Origem 99.
        Call EmissaoCupomDaConta_ToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Help_ToolStripButton_Click(sender As Object, e As EventArgs) Handles Help_ToolStripButton.Click
        ' Forwards to the help contents item, which checks that the help file exists.
        Call Conteudo_ToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Calculadora_ToolStripButton_Click(sender As Object, e As EventArgs) Handles Calculadora_ToolStripButton.Click
        ' The calculator is shown directly, with no MdiParent set.
        Call Calculadora.Show()
    End Sub

    ''' <summary>
    ''' Writes only the settings whose flags are set. Each block opens and closes its own connection
    ''' on the shared cn variable. A flag is cleared only when its connection opened, so a failed
    ''' open leaves the change to be written next time.
    ''' </summary>
    Public Sub SalvaConfigurações()
        Dim cn As OleDbConnection = Nothing
        Dim i, toolB As Integer
        Dim SQLString As String
        Dim blComandoSql As OleDbCommand

        If bHouveAltMenuTool Then
            If AbreConexaoBancoDados(cn, False, Nothing) Then

                ' CInt(True) is -1 in Visual Basic, so Math.Abs turns a checked item into 1 and an
                ' unchecked one into 0. Only these two digits are formatted into the SQL text,
                ' while the user id goes in as a parameter.
                toolB = Math.Abs(CInt(ToolBar_ToolStripMenuItem.Checked))
                i = Math.Abs(CInt(StatusBar_ToolStripMenuItem.Checked))
                SQLString = String.Format("UPDATE Usuarios SET ToolBar = {0}, StatusBar = {1} WHERE Id_Usuario = @Id_Usuario", toolB, i)
                Using sqlCmd As OleDbCommand = cn.CreateCommand
                    sqlCmd.Parameters.AddWithValue("@Id_Usuario", gidUsuario)
                    blComandoSql = sqlCmd
                    Call ExecutaSQL(blComandoSql, SQLString, False)
                End Using
                cn.Close()
                bHouveAltMenuTool = False
            End If
        End If
        If bHouveAltMenuIdioma Then
            If AbreConexaoBancoDados(cn, False, Nothing) Then
                Using cmd As OleDbCommand = cn.CreateCommand
                    ' The language choice is stored in the single Parametros row with Id 1, from
                    ' gs_language.
                    SQLString = "UPDATE Parametros SET Idioma = @Idioma WHERE Id = 1"
                    cmd.Parameters.AddWithValue("@Idioma", gs_language)
                    blComandoSql = cmd
                    Call ExecutaSQL(blComandoSql, SQLString, False)
                End Using
                cn.Close()
                bHouveAltMenuIdioma = False
            End If
        End If

        ' The last login user is saved on every call, whatever the flags.
        Call SalvaAppConfig("Outros", "UltimoLoginUser", gsLoginUser, True, "")

    End Sub

    ''' <summary>
    ''' True checks gDataLimiteLic against today through AvisoVencimentoLicença; False clears the
    ''' warning label and hides it.
    ''' </summary>
    Public WriteOnly Property AvisoVencLicença() As Boolean
        Set(ByVal value As Boolean)
            If value Then
                Call AvisoVencimentoLicença(Today, gDataLimiteLic)
            Else
                AvisoVencimentoLabel.Text = String.Empty
                AvisoVencimentoLabel.Visible = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only True has an effect, and it makes the warning label visible; False leaves the label as
    ''' it is.
    ''' </summary>
    Public WriteOnly Property OcultaAvisoVencLicença() As Boolean
        Set(ByVal value As Boolean)
            If value Then AvisoVencimentoLabel.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' Warns only when the limit is before the fixed cutoff and no more than 10 days ahead. The
    ''' text depends on the day count: several days, one day, today, or past.
    ''' </summary>
    Private Sub AvisoVencimentoLicença(ByVal DataHoje As DateTime, ByVal DataLimite As DateTime)
        Dim numDiasVenc As Long, strAviso As String
        Dim resp As DialogResult

        If DataLimite < #12/31/2060# AndAlso DataHoje.AddDays(10) >= DataLimite Then
            ' DateDiff counts day boundaries from today to the limit. Example: a limit three days
            ' ahead gives 3, so F02_AVISOVENCLIC_1 is formatted with 3.
            numDiasVenc = DateDiff(DateInterval.Day, DataHoje, DataLimite)
            strAviso = String.Empty
            Select Case numDiasVenc
                Case Is > 1
                    strAviso = My.Resources.F02_AVISOVENCLIC_1
                    strAviso = String.Format(strAviso, numDiasVenc)
                Case 1
                    strAviso = My.Resources.F02_AVISOVENCLIC_2
                Case 0
                    strAviso = My.Resources.F02_AVISOVENCLIC_3
                ' Past the limit, the licence is marked expired once the current time passes the
                ' limit plus six hours. Example: a limit of yesterday at midnight gives -1, and
                ' from 6 AM yesterday onward gbLicencaVencida becomes True.
                Case Is < 0
                    strAviso = My.Resources.F02_AVISOVENCLIC_4
                    If Math.Abs(numDiasVenc) > 0 Then
                        DataLimite = DataLimite.AddDays(0).AddHours(6)
                        If Now > DataLimite Then gbLicencaVencida = True
                    End If
            End Select

            AvisoVencimentoLabel.Text = strAviso
            AvisoVencimentoLabel.Visible = True

            ' Below four days, which includes every past-limit case, a modal dialog also appears.
            ' Cancel there ends the application. Example: 7 days left shows only the label, while
            ' 3 days shows the label and the dialog.
            If numDiasVenc < 4 Then
                With frmAvisoRegistro
                    .IdAplicativo = 210  ' Comanda
                    .TituloAplicativo = "COMANDA 3.1 NET"
                    .AplicativoLabel.Text = "COMANDA 3.1 NET"
                    .Text = My.Resources.F02_TIT_VENCLICENCA
                    .AgradecimentoLabel.Text = My.Resources.F02_TIT_DADOSLICENCA & Space(1) & "www.fornecedor.example"
                    .AvisoPrazoLabel.Text = strAviso
                    resp = .ShowDialog(Me)
                    .Dispose()
                    If resp = Windows.Forms.DialogResult.Cancel Then
                        Application.Exit()
                    End If
                End With
            End If

        Else
            ' Outside the warning window the label is cleared and hidden, so a stale warning does
            ' not remain.
            AvisoVencimentoLabel.Text = String.Empty
            AvisoVencimentoLabel.Visible = False

        End If

    End Sub

End Class
