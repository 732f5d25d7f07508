' Implements the window for one account's order: the caller sets the write-only properties, Load
' reads the system parameters and product list through m_Cn, and Shown fills in the labels, locks
' the originating selection form and reads the order. While the form is open, account Status is
' set to 1; on close, the size is saved and the account's Aberta/Status flags are rewritten from
' whether mDtComanda still has rows. Then the caller's forms are unlocked and refreshed.
' PermitidoAlterar and PermitidoExcluir gate item edits and deletes on the maPermissao flags, on
' whether a coupon exists or was printed, and optionally on an admin password.
Imports System.Data.OleDb
Partial Public Class frmComanda1
    Inherits System.Windows.Forms.Form

#Region "Variaveis e constantes"

  ''' <summary>
  ''' The value is kept in mi_Origem and picks which selection forms Shown disables and FormClosed
  ''' re-enables, as well as the title suffix and the delivery labels, so it must be set before the
  ''' form is shown.
  ''' </summary>
  Public WriteOnly Property Origem() As Integer
    Set(ByVal Value As Integer)
      mi_Origem = Value
    End Set
  End Property

  Public WriteOnly Property Id_Conta As Integer
    Set(ByVal Value As Integer)
      mi_IdConta = Value
    End Set
  End Property

  Public WriteOnly Property Nome_Conta As String
    Set(ByVal Value As String)
      msNomeConta = Value
    End Set
  End Property

  Public WriteOnly Property Id_Garçom As Integer
    Set(ByVal Value As Integer)
      mi_IdGarcom = Value
    End Set
  End Property

  Public WriteOnly Property Nome_Garçom As String
    Set(ByVal Value As String)
      msNomeGarcom = Value
    End Set
  End Property


  ''' <summary>
  ''' When True, Shown disables the form the account was picked from and FormClosed unlocks it again
  ''' through SelecFormComanda.TravaFormularios.
  ''' </summary>
  Public WriteOnly Property TravarFormulario() As Boolean
    Set(ByVal Value As Boolean)
      mbTravarForm = Value
    End Set
  End Property

  Public WriteOnly Property TaxaServiço() As Single
    Set(ByVal Value As Single)
      msTaxaServico = Value
    End Set
  End Property

  Public WriteOnly Property TaxaEntrega() As Decimal
    Set(ByVal Value As Decimal)
      mdTaxaEntrega = Value
    End Set
  End Property

  Public WriteOnly Property FecharFormularioAposEncerramento As Boolean
    Set(value As Boolean)
      mbFecharFormAposEncerrarCta = value
    End Set
  End Property

#End Region

#Region "Formulário"
  Private Sub Formulario_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    ' The saved window size is applied first; if the saved state is maximized, the window is put
    ' back to normal, so Resize's width rule always applies.
    Me.Icon = My.Resources.Comanda_ico

    ConfigForm.LerConfigForm(Me,
                             maDimensaoForm,
                             True,
                             True,
                             False,
                             Nothing,
                             False)

    If Me.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
      Me.WindowState = System.Windows.Forms.FormWindowState.Normal
    End If

    ' Every database step of the load runs only if the connection opens, and the Finally closes it
    ' again whether the steps succeed or fail.
    If AbreConexaoBancoDados(m_Cn, True, Nothing) = True Then
      Try
        ' The value stays 0 if the Parametros row is missing or its timer columns fail to convert,
        ' and that 0 is what AtivaTimer1 receives.
        Dim iTempoRefresh As Integer = 0

        Dim iIntervaloRefrescar As Integer

        Dim lDataReader As OleDbDataReader

        Dim sSQL As String = "SELECT SimboloMonetario, UsarTecladoVirtual, ListarProdGrupalizado, TempoFormComandaAberto, TempoRefrescarComanda, TempoMaxCancPedido, ImpedirLancSemEstoque, ExigirSenhaExcluirProd, ExigirSenhaAlterarProd, UsarCodBarraProd, SaltarFocoQuantidade, EditarTaxaServico, ShowMsgPedidoNaoEnviado, TempoEnviarPedido FROM Parametros WHERE Id = 1"
        lDataReader = GetDataReader(m_Cn, sSQL)

        'ler parametros do sistema
        If lDataReader.Read() Then
          msSimboloMoeda = lDataReader.Item("SimboloMonetario").ToString()
          mbUsarTecladoVirtual = CBool(lDataReader.Item("UsarTecladoVirtual"))
          mbListarProdGrupalizado = CBool(lDataReader.Item("ListarProdGrupalizado"))
          miTempoMaxCancPedido = CInt(lDataReader.Item("TempoMaxCancPedido"))
          mbImpedirLancSemEstoque = CBool(lDataReader.Item("ImpedirLancSemEstoque"))
          mbExigirSenhaExcluirProduto = CBool(lDataReader.Item("ExigirSenhaExcluirProd"))
          mbUsarCodBarraProd = CBool(lDataReader.Item("UsarCodBarraProd"))
          mbSaltarFocoQuantidade = CBool(lDataReader.Item("SaltarFocoQuantidade"))
          mbEditarTaxaServico = CBool(lDataReader.Item("EditarTaxaServico"))
          mbShowMsgPedidoNaoEnviado = CBool(lDataReader.Item("ShowMsgPedidoNaoEnviado"))
          mbExigirSenhaAlterarProduto = CBool(lDataReader.Item("ExigirSenhaAlterarProd"))
          ' The three timer columns are converted in their own Try, so a bad value in one of them
          ' shows a message but still lets products, permissions and the rest of the load go
          ' ahead.
          Try
            iTempoRefresh = CInt(lDataReader.Item("TempoFormComandaAberto"))
            miTempoEnviarPedido = CInt(lDataReader.Item("TempoEnviarPedido"))
            iIntervaloRefrescar = CInt(lDataReader.Item("TempoRefrescarComanda"))
            Call AtivaTimer3(iIntervaloRefrescar)
          Catch ex As Exception
            MessageBox.Show(ex.Message, "frmComanda1.Load LerParametros")
          End Try
        End If
        lDataReader.Close()

        'carregar produtos
        Call CarregaListViewProdutos(Produtos_ListView,
                                     MDIParent1.ImageList_Produtos,
                                     m_Cn,
                                     mbListarProdGrupalizado)

        ' The first product is selected only when the product list is not empty.
        If Produtos_ListView.Items.Count > 0 Then
          Produtos_ListView.Items.Item(0).Selected = True
        End If

        'ler permissões
        LerPermissoes()

        'ativo timer para fechar form
        AtivaTimer1(iTempoRefresh)

        ' With barcodes enabled, the code box accepts up to kTamMaxCampoCodProd characters;
        ' otherwise it is capped at 6.
        If mbUsarCodBarraProd = True Then
          CodigoProduto_TextBox.MaxLength = kTamMaxCampoCodProd
        Else
          CodigoProduto_TextBox.MaxLength = 6
        End If

        ' The UPDATE runs inside the Try, before the Finally closes m_Cn, so it uses the
        ' connection opened above.
        AjustaStatusContaEntrada()

        ' When SaltarFocoQuantidade is set, Tab skips the quantity box; the service fee box is
        ' tabbable and editable only when EditarTaxaServico is set.
        Quantidade_TextBox.TabStop = Not mbSaltarFocoQuantidade

        TaxaServico_TextBox.TabStop = mbEditarTaxaServico
        TaxaServico_TextBox.ReadOnly = Not mbEditarTaxaServico

      Catch exc As Exception
        MessageBox.Show(exc.Message, "frmComanda1.Load")
      Finally
        m_Cn.Close()
      End Try
    End If
  End Sub

  Private Sub Formulario_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
    ' Because of Resume Next, a failure in any step, such as a missing selection form or a
    ' resource, is skipped and the later steps still run.
    On Error Resume Next

    'travar form de seleção de comanda
    If mbTravarForm = True Then
      Select Case mi_Origem
        Case FormOrigem.OperadorDireto,
             FormOrigem.QuadroSelGarcomNum

          frmQuadroContas.Enabled = False

        Case FormOrigem.QuadroSelGarcomFoto
          frmQuadroContas.Enabled = False
          frmQuadroGarcom.Enabled = False

        Case FormOrigem.QuadroSelMisto
          frmQuadroGarcomContas.Enabled = False

        Case FormOrigem.QuadroSelCliente 'formulario gerencia clientes
          frmQuadroClientes.Enabled = False

        Case FormOrigem.QuadroDelivery 'formulário Entrega via Telefone
          frmQuadroClientes.Enabled = False

        Case FormOrigem.QuadroSelNumGarcConta

          frmSelecNumGarcomConta.Enabled = False

        Case FormOrigem.QuadroGarcomCliente
          frmQuadroGarcomClientes.Enabled = False


      End Select
    End If

    ' Only the delivery origin swaps the service label, its tooltip and the print tooltip for the
    ' delivery texts.
    Select Case mi_Origem
      Case FormOrigem.QuadroDelivery 'formulário Entrega

        Label_Servico.Text = My.Resources.F20_TIT_ENTREGA
        ToolTip1.SetToolTip(TotalServico_Label, My.Resources.F20_TOOLTIP_TOTAL_SERVICO)
        Imprimir_ToolStripButton.ToolTipText = My.Resources.F20_TOOLTIP_BOTAO_IMPRIMIR
    End Select

    ApresentaDadosContaeGarcom()

    ' The currency symbol from Parametros is appended to the label text, so this must run once per
    ' form instance or the symbol would repeat.
    Me.Preço_Label.Text = Me.Preço_Label.Text + Space(1) + msSimboloMoeda
    Me.Valor_Label.Text = Me.Valor_Label.Text + Space(1) + msSimboloMoeda

    Me.Quantidade_Label.SendToBack()
    Me.Quantidade_TextBox.SendToBack()
    Me.VScrollBar1.SendToBack()
    Me.Preço_Label.SendToBack()
    Me.Preco_TextBox.SendToBack()
    Me.Valor_Label.SendToBack()
    Me.ValorProduto_Label.SendToBack()
    Me.TxServ_Label.SendToBack()
    Me.TaxaServico_TextBox.SendToBack()
    Me.Comanda_ListView.SendToBack()
    Me.Teclado_Panel.BringToFront()
    Me.Produtos_ListView.BringToFront()

    If mbUsarTecladoVirtual = True Then
      'configurar teclado virtual
      ConfiguraTecladoVirtual()
    End If

    Preco_TextBox.ReadOnly = True
    Preco_TextBox.TabStop = False

    ' The toolbar is set up before the order is read, and ValoresIniciais runs last, after
    ' LerComanda and the product search state.
    ConfiguraBarraFerramentas(0)
    LerComanda(False)
    AtivaPesquisaProduto(False)

    ValoresIniciais()

    Me.BringToFront()
  End Sub

  Private Sub AjustaStatusContaEntrada()
    ' Status 1 marks the account as being in use while this form is open; AjustaStatusContaSaida
    ' puts it back to 0.
    Dim sSQL As String = "UPDATE Contas SET Status = 1 WHERE Id_Conta = @Id_Conta"
    ExecutaSQL(m_Cn, sSQL, "@Id_Conta", mi_IdConta)
  End Sub

  Private Sub Formulario_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
    On Error Resume Next
    ' A timer is restarted only when its Tag holds a positive value; Deactivate stops only Timer1,
    ' so Timer2 keeps running while the form is in the background.
    If CInt(Me.Timer1.Tag) > 0 Then
      Me.Timer1.Start()
    End If

    If CInt(Timer2.Tag) > 0 Then
      Timer2.Start()
    End If

    ' A Tag of -1 on the order list requests a refresh on the next activation; it is reset to 0 so
    ' that the refresh happens only once.
    If CInt(Comanda_ListView.Tag) = -1 Then
      Refrescar_ToolStripButton_Click(Refrescar_ToolStripButton, New System.EventArgs)
      Comanda_ListView.Tag = 0
    End If

  End Sub

  Private Sub Formulario_Deactivate(sender As System.Object, e As System.EventArgs) Handles Me.Deactivate
    Me.Timer1.Stop()
  End Sub

  Private Sub Formulario_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
    If Me.WindowState <> FormWindowState.Minimized Then
      ' The width is fixed at 1012 unless gbLiberarWidthForm allows widening. For example, at a
      ' height of 500, GroupBox1 becomes 335, the order list 139 and the product list 255.
      If m_Inicial.gbLiberarWidthForm = True Then
        If Me.Width < 1012 Then Me.Width = 1012
      Else
        Me.Width = 1012
      End If

      If Me.Height < 500 Then Me.Height = 500
      Me.GroupBox1.Height = Me.Height - 165
      Me.Comanda_ListView.Height = Me.GroupBox1.Height - 196
      Me.Produtos_ListView.Height = Me.GroupBox1.Height - 80
    End If
  End Sub

  ''' <summary>
  ''' In edit mode (mbEditFlag), F10 cancels and F2 saves; otherwise F10 exits and F2 tabs out of
  ''' the current field before clicking Incluir. Shift+Delete deletes only in edit mode.
  ''' </summary>
  Private Sub Formulario_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
    If e.KeyCode.Equals(Keys.F10) Then
      If Not mbEditFlag Then
        Sair_ToolStripButton.PerformClick()
      Else
        Cancelar_ToolStripButton.PerformClick()
      End If
    ElseIf e.KeyCode.Equals(Keys.F2) Then
      If Not mbEditFlag Then
        SendKeys.Send("{TAB}")
        Incluir_Button.PerformClick()
      Else
        Salvar_ToolStripButton.PerformClick()
      End If
    ElseIf e.KeyCode.Equals(Keys.F5) Then
      Refrescar_ToolStripButton.PerformClick()
    ElseIf e.Shift AndAlso e.KeyCode = Keys.F3 Then
      EnviaPedidos_ToolStripButton.PerformClick()
    ElseIf e.Shift AndAlso e.KeyCode = Keys.F4 Then
      Resumo_ToolStripButton.PerformClick()
    ElseIf e.Shift AndAlso e.KeyCode = Keys.F5 Then
      Imprimir_ToolStripButton.PerformClick()
    ElseIf e.Shift AndAlso e.KeyCode = Keys.F6 Then
      Transferir_ToolStripButton.PerformClick()
    ElseIf e.Shift AndAlso e.KeyCode = Keys.F7 Then
      EncerrarConta_ToolStripButton.PerformClick()
    ElseIf e.Shift AndAlso e.KeyCode = Keys.Delete AndAlso mbEditFlag = True Then
      Excluir_ToolStripButton.PerformClick()
    ElseIf e.Shift AndAlso e.KeyCode = Keys.F8 AndAlso Not mbEditFlag = True Then
      ' Focus moves to the order list, and pending messages are processed before the Right key is
      ' sent, so the key reaches the list.
      Comanda_ListView.Focus()
      Application.DoEvents()
      SendKeys.Send("{RIGHT}")
    ElseIf e.KeyCode.Equals(Keys.Escape) AndAlso Produtos_ListView.Visible Then
      PesquisaProdutos_Button.PerformClick()
    End If
  End Sub

  Private Sub Formulario_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' This runs before FormClosed, while the form is still open.
    Call VerificaSeEnviaPedidosPendentes(1)
  End Sub

  Private Sub Formulario_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    ' Each cleanup step runs even if an earlier one fails, so the saved layout, the account flags,
    ' the unlocking and the refresh are all attempted.
    On Error Resume Next

    ConfigForm.SalvaConfigForm(Me,
                               maDimensaoForm,
                               Nothing)

    AjustaStatusContaSaida()
    If m_Cn.State <> ConnectionState.Closed Then
      m_Cn.Close()
    End If

    'Destravar o form de selecao de comanda
    '----------------------------------------
    If mbTravarForm = True Then
      Call SelecFormComanda.TravaFormularios(mi_Origem, True)
    End If
    'atualiza quadros de mesas e clientes 
    '-----------------------------------------------
    Call SelecFormComanda.RefrescaContas(mi_Origem)

    ' The form disposes itself after notifying the selection forms.
    Dispose()
  End Sub

  Private Sub Formulario_HelpRequested(sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
    Ajuda_ToolStripButton.PerformClick()
  End Sub

  Private Sub AjustaStatusContaSaida()
    Try
      If m_Cn.State <> ConnectionState.Open Then
        m_Cn.Open()
      End If

      ' The Boolean is formatted into the SQL as its text. For example, with rows it becomes
      ' "UPDATE Contas SET Aberta = True, Status = 0, Desativada = False WHERE Id_Conta =
      ' @Id_Conta"; with no rows, Aberta = False and FecharConta = False.
      Dim bContaAberta As Boolean = (mDtComanda.Rows.Count > 0)
      Dim sSQL As String = String.Empty

      If bContaAberta Then
        sSQL = ", Desativada = False"
      Else
        sSQL = ", FecharConta = False"
      End If
      sSQL = String.Format("UPDATE Contas SET Aberta = {0}, Status = 0{1} WHERE Id_Conta = @Id_Conta",
                           bContaAberta,
                           sSQL)
      ExecutaSQL(m_Cn, sSQL, "@Id_Conta", mi_IdConta)
    Catch ex As Exception
    Finally
      m_Cn.Close()
    End Try
  End Sub

  Private Sub ApresentaDadosContaeGarcom()

    Me.NomeConta_Label.Text = msNomeConta

    ' The coupon number is padded to four digits, so 42 shows as "0042"; 0 or a negative number
    ' leaves the label empty.
    If miNumeroCupom > 0 Then
      Me.NumeroCupom_Label.Text = My.Resources.F20_TXT_NUMERO_CUPOM +
                                  Space(1) +
                                  miNumeroCupom.ToString("0000")
    Else
      Me.NumeroCupom_Label.Text = String.Empty
    End If

    Dim sNomeGarcom As String
    ' A waiter Id of 0 shows the resource placeholder in gray instead of a name.
    If mi_IdGarcom = 0 Then
      sNomeGarcom = Space(1) + My.Resources.F20_TXT_NOME_GARCOM
      NomeGarcom_Label.ForeColor = Color.Gray
    Else
      sNomeGarcom = msNomeGarcom
      NomeGarcom_Label.ForeColor = Color.Maroon
    End If
    Me.NomeGarcom_Label.Text = sNomeGarcom


    Dim sTitulo As String = My.Resources.F20_TXT_FORMULARIO_1 + Space(3) + msNomeConta

    ' Client-based origins and delivery each add their own suffix, five spaces after the account
    ' name; the other origins leave the title as is.
    Select Case mi_Origem
      Case FormOrigem.QuadroSelCliente, FormOrigem.QuadroGarcomCliente
        sTitulo += Space(5) + My.Resources.F20_TXT_FORMULARIO_2
      Case FormOrigem.QuadroDelivery
        sTitulo += Space(5) + My.Resources.F20_TXT_FORMULARIO_3
    End Select

    Me.Text = sTitulo
    Me.BringToFront()

  End Sub

  Private Sub LerPermissoes()

    ' Fills maPermissao, which the gate functions below index: 0 and 1 for changes before and
    ' after the coupon, 2 and 3 for deletes.
    GetPermissao(maPermissao, 2, Nothing, 0, 1)

    LerDadosConta(1)

  End Sub

  Private Function PermitidoAlterar() As Boolean

    Dim bPermitido As Boolean = False
    Dim bPermissao As Boolean
    Dim sMensagem As String

    ' The account data is reread before the coupon fields are tested, so that the check uses what
    ' LerDadosConta loads.
    LerDadosConta(1)

    bPermissao = (miNumeroCupom > 0 OrElse mbCupomImpresso)

    sMensagem = String.Empty

    If bPermissao Then
      'pedido já foi impresso
      bPermitido = maPermissao(1)
      sMensagem = "O usuário não tem permissão para alterar item da conta depois da emissão do cupom."

      ' When the password is required, the message is cleared, so a failed password denies the
      ' change without the permission message.
      If bPermitido AndAlso mbExigirSenhaAlterarProduto Then
        bPermitido = SenhaAdminPrincipal.SenhaOk(m_Cn)
        sMensagem = String.Empty
      End If
    Else
      bPermitido = maPermissao(0)
      sMensagem = "O usuário não tem permissão para alterar item da conta."
    End If

    'Exibe msg de não permitido
    If Not bPermitido AndAlso Not sMensagem.Equals(String.Empty) Then
      MessageBox.Show(sMensagem, "Alterar de item da conta", MessageBoxButtons.OK, MessageBoxIcon.Information)
    ElseIf bPermitido Then
      bPermitido = AvisoAlterar()
    End If

    Return bPermitido
  End Function

  Private Function PermitidoExcluir(ByRef bExcluirDefinitivo As Boolean,
                                    ByVal Impresso As Boolean) As Boolean

    Dim bPermitido As Boolean = False
    Dim bPermissao As Boolean
    Dim sMensagem As String

    LerDadosConta(1)

    bPermissao = (miNumeroCupom > 0 OrElse Impresso)

    sMensagem = String.Empty

    If bPermissao Then
      'pedido já foi impresso
      bPermitido = maPermissao(3)
      sMensagem = "O usuário não tem permissão para excluir item da conta depois do cupom impresso."

      If bPermitido AndAlso mbExigirSenhaExcluirProduto Then
        bPermitido = SenhaAdminPrincipal.SenhaOk(m_Cn)
        sMensagem = String.Empty
      End If
    Else
      bPermitido = maPermissao(2)
      sMensagem = "O usuário não tem permissão para excluir item da conta."
    End If


    'Exibe msg de não permitido
    If Not bPermitido AndAlso Not sMensagem.Equals(String.Empty) Then
      MessageBox.Show(sMensagem, "Exclusão de item da conta", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

    ' This is set whether or not the delete is permitted: True only when there is no coupon number
    ' and the item is not printed. For example, coupon 0 and Impresso False gives a permanent
    ' delete.
    bExcluirDefinitivo = (miNumeroCupom = 0 AndAlso Not Impresso)

    Return bPermitido
  End Function

  Private Function AvisoAlterar() As Boolean
    Dim bPermitido As Boolean = True

    Try
      ' The row at m_IdxRow is compared with the current text boxes; any exception, such as an
      ' invalid index, is swallowed and the change stays allowed.
      Dim dr As DataRow = mDtComanda.Rows(m_IdxRow)

      'alterou o produto
      If dr.Field(Of Integer)("NumeroPedido") > 0 AndAlso
         (Not dr.Field(Of Integer)("Id_Produto").Equals(CToInt(Me.CodigoProduto_TextBox.Text, 0)) OrElse
         Not dr.Field(Of Double)("Quantidade").Equals(CToDbl(Quantidade_TextBox.Text))) Then

        MessageBox.Show("O pedido já foi enviado, então deve excluir o item para envio do cancelamento do pedido e incluir novamente.",
                        "Atenção: Alteração Impedida",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)

        bPermitido = False
      End If

      dr = Nothing
    Catch ex As Exception

    End Try

    Return bPermitido
  End Function
#End Region

End Class
