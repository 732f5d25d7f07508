''' <summary>
''' Opens the account (comanda) window for an account, either picked in a ListView or given as plain
''' values, as an MDI child of MDIParent1 or as a modal dialog. When multiple windows are allowed,
''' both opening paths first look for an open frmComanda1 whose Tag equals the account id and bring
''' it forward instead. Otherwise they build a new frmComanda1 and pass it the account, waiter,
''' origin and fee values. TravaFormularios enables or disables the board windows tied to an origin
''' code, and RefrescaContas reloads the board tied to that code. SelecionaViaListView calls
''' TravaFormularios with False before opening only when multiple windows are off, and
''' TravarFormulario tells the new window which case applies.
''' </summary>
Public Class SelecFormComanda

  ''' <summary>
  ''' Column order of the ListView rows for board origins other than client and delivery, where
  ''' xTxServ holds the service fee as text.
  ''' </summary>
  Private Enum eSubItem As Integer
    '------------------------------------
    '0. Nome da conta
    '1. TaxadeServiço
    '2. Impressa
    '------------------------------------
    xNome = 0
    xTxServ = 1
    xImpressa = 2
  End Enum

  ''' <summary>
  ''' Column order for client and delivery boards, where the name sits in column 1 instead of column
  ''' 0.
  ''' </summary>
  Private Enum eSubItem2 As Integer
    '------------------------------------
    '0. Código
    '1. Nome da conta
    '2. Impressa
    '3. Taxa de Serviço
    '------------------------------------
    xCodigo = 0
    xNome = 1
    xImpressa = 2
    xTxServ = 3
  End Enum

  ''' <summary>
  ''' Opens the account of the first selected item, whose Tag must hold the account id. For client
  ''' and delivery origins cn is opened and closed here, so it must be closed on entry. When
  ''' frmCallWindowsState is Maximized the window is shown modally and this call blocks until it
  ''' closes.
  ''' </summary>
  Public Shared Sub SelecionaViaListView(ByRef cn As OleDb.OleDbConnection, _
                                         ByRef ListView1 As ListView, _
                                         ByVal i_Origem As Int32, _
                                         ByVal IdGarcom As Int32, _
                                         ByVal NomeGarcom As String, _
                                         ByVal bShowMultiplasComandas As Boolean, _
                                         Optional ByVal frmCallWindowsState As FormWindowState = FormWindowState.Normal)

    '-------------------------------------------------------------
    '1. Se não tiver nada selecionado, então fazer nada
    '-------------------------------------------------------------
    If ListView1.SelectedItems.Count <= 0 Then Exit Sub

    Dim lvItem As ListViewItem = ListView1.SelectedItems(0)

    Dim iIdConta As Int32 = CType(lvItem.Tag, Int32)
    Dim sNomeConta As String = lvItem.SubItems(0).Text
    Dim fTxServ As Single
    Dim TxEnt As Decimal

    '-------------------------------------------------------------------------
    '2. Varrendo todos os formulários abertos à procura de uma conta aberta
    '-------------------------------------------------------------------------
    If bShowMultiplasComandas Then
      For Each oFrm As Form In MDIParent1.MdiChildren
        ' Tag holds the boxed Int32 set on each new window below, so Equals matches only an Int32
        ' with the same account id.
        If oFrm.Name = "frmComanda1" AndAlso oFrm.Tag.Equals(iIdConta) Then
          oFrm.WindowState = FormWindowState.Normal
          oFrm.BringToFront()
          Exit Sub
        End If
      Next
    Else
      '------------------------------
      '3. Travando os formulários
      '------------------------------
      SelecFormComanda.TravaFormularios(i_Origem, False)
    End If

    '------------------------------------------------------------------
    '4. Se tiver sido impressa, então usar o outro ícone para a conta
    '------------------------------------------------------------------
    If CType(lvItem.SubItems(2).Text, Boolean) Then
      lvItem.ImageKey = "impressa2"
    Else
      lvItem.ImageKey = "operacao"
    End If

    lvItem.Checked = False

    '-------------------------------------------------------------------------
    '5. Obtendo valores adicionais (Taxa de Serviço, taxa de entrega...)
    ' Caso a Ordem de Dados seja Delivery (5) ou Cliente (4)
    '-------------------------------------------------------------------------
    If i_Origem = FormOrigem.QuadroDelivery _
      OrElse i_Origem = FormOrigem.QuadroSelCliente _
      OrElse i_Origem = FormOrigem.QuadroGarcomCliente Then

      sNomeConta = lvItem.SubItems(eSubItem2.xNome).Text

      ' The connection is opened only for this one fee lookup and is closed right after it.
      cn.Open()

      Using cmd As New OleDb.OleDbCommand

        cmd.Connection = cn

        With cmd
          ' On these boards the account id is the client id, so the same parameter keys the
          ' Clientes query.
          .Parameters.AddWithValue("@Id_Conta", iIdConta)

          Select Case i_Origem

            Case FormOrigem.QuadroSelCliente, FormOrigem.QuadroGarcomCliente
              ' Client boards fetch only the service fee, so TxEnt stays 0. The current fTxServ,
              ' still 0, is passed as the third argument.
              fTxServ = Converte.CToSng( _
                        Oper_Dados.GetFirstColumn(cmd, _
                                                  "SELECT TaxaServico FROM Clientes WHERE Id_Cliente = @Id_Conta", _
                                                  fTxServ))
            Case FormOrigem.QuadroDelivery
              ' Delivery fetches only the delivery fee, so fTxServ stays 0 for step 7.
              TxEnt = Converte.CToDec( _
                      Oper_Dados.GetFirstColumn(cmd, _
                                                "SELECT TaxaEntrega FROM Clientes WHERE Id_Cliente = @Id_Conta", _
                                                TxEnt))
          End Select
        End With
      End Using

      cn.Close()
    End If

    '-----------------------------------
    '6. Abrindo o formulário da conta
    '-----------------------------------
    Dim oFrmComanda1 As New frmComanda1

    ' Only a Normal call makes the window an MDI child. A Maximized call leaves it without a
    ' parent, since ShowDialog cannot show an MDI child.
    If frmCallWindowsState = FormWindowState.Normal Then
      oFrmComanda1.MdiParent = MDIParent1
    End If

    oFrmComanda1.Id_Conta = iIdConta
    oFrmComanda1.Nome_Conta = sNomeConta
    oFrmComanda1.Origem = i_Origem 'conta aberta em "frmQuadroContas"
    oFrmComanda1.Id_Garçom = IdGarcom
    oFrmComanda1.Nome_Garçom = NomeGarcom
    ' True exactly when step 3 locked the board, that is when multiple windows are off.
    oFrmComanda1.TravarFormulario = Not bShowMultiplasComandas
    oFrmComanda1.FecharFormularioAposEncerramento = True
    ' Stored as a boxed Int32 so the search in step 2 finds this window on a later call.
    oFrmComanda1.Tag = iIdConta

    If i_Origem <> FormOrigem.QuadroDelivery _
      AndAlso i_Origem <> FormOrigem.QuadroSelCliente _
      AndAlso i_Origem <> FormOrigem.QuadroGarcomCliente Then

      ' Other origins take the service fee from the row itself, converted from the text of column
      ' xTxServ.
      oFrmComanda1.TaxaServiço = CType(lvItem.SubItems(eSubItem.xTxServ).Text, Single)
    End If

    ' The delivery fee (0 but for Delivery) is set before the window is shown, so its first totals have it.
    oFrmComanda1.TaxaEntrega = TxEnt

    If frmCallWindowsState = FormWindowState.Maximized Then
      oFrmComanda1.MinimizeBox = False
      ' ShowDialog blocks, so step 7 runs only after this modal window has closed. Show returns at
      ' once.
      oFrmComanda1.ShowDialog()
    Else
      oFrmComanda1.WindowState = FormWindowState.Normal
      oFrmComanda1.Show()
    End If


    '---------------------------------------------------------------------------
    '7. Se Ordem de Dados for entre Garçom/Clientes e Delivery/Clientes
    ' então fazer alterações
    '---------------------------------------------------------------------------
    If i_Origem = FormOrigem.QuadroDelivery _
      OrElse i_Origem = FormOrigem.QuadroSelCliente _
      OrElse i_Origem = FormOrigem.QuadroGarcomCliente Then

      ' The service fee read from Clientes in step 5 is assigned only here, after Show or
      ' ShowDialog has returned.
      oFrmComanda1.TaxaServiço = fTxServ

    End If


  End Sub

  ''' <summary>
  ''' Abre formulário de comanda, a partir de informações obtidas de uma fonte não gráfica
  ''' </summary>
  Public Shared Sub SelecionaFormSimples(ByVal Id_Conta As Int32, _
                                         ByVal NomeConta As String, _
                                         ByVal Id_Garcom As Int32, _
                                         ByVal NomeGarcom As String, _
                                         ByVal TaxaServico As Single, _
                                         ByVal TaxaEntrega As Decimal, _
                                         ByVal i_Origem As Int32, _
                                         ByVal bShowMultiplasComandas As Boolean)

    '-------------------------------------------------------------------------
    '1. Varrendo todos os formulários abertos à procura de uma conta aberta
    '-------------------------------------------------------------------------
    If bShowMultiplasComandas Then
      For Each oFrm As Form In MDIParent1.MdiChildren
        ' Same Tag search as in SelecionaViaListView, but a found window is only brought to the
        ' front, not restored from minimized.
        If oFrm.Name = "frmComanda1" AndAlso oFrm.Tag.Equals(Id_Conta) Then
          oFrm.BringToFront()
          Exit Sub
        End If
      Next
    End If

    ' For the number-entry board, ids above 200000 are opened with the Delivery origin: id 200001
    ' becomes QuadroDelivery, while id 150 keeps QuadroSelNumGarcConta.
    If i_Origem = FormOrigem.QuadroSelNumGarcConta AndAlso Id_Conta > 200000 Then
      i_Origem = FormOrigem.QuadroDelivery
    End If

    '-----------------------------------
    '2. Abrindo o formulário da conta
    '-----------------------------------
    Dim oFrmComanda1 As New frmComanda1

    ' Always an MDI child shown with Show, so this call never blocks. No board is locked here,
    ' even when TravarFormulario is True.
    oFrmComanda1.MdiParent = MDIParent1

    oFrmComanda1.Id_Conta = Id_Conta
    oFrmComanda1.Nome_Conta = NomeConta
    oFrmComanda1.Origem = i_Origem 'conta aberta em "frmQuadroContas"
    oFrmComanda1.Id_Garçom = Id_Garcom
    oFrmComanda1.Nome_Garçom = NomeGarcom
    oFrmComanda1.TaxaServiço = TaxaServico
    oFrmComanda1.Tag = Id_Conta

    oFrmComanda1.TravarFormulario = Not bShowMultiplasComandas
    oFrmComanda1.FecharFormularioAposEncerramento = True

    '---------------------------------------------------------------------------
    '3. Se Ordem de Dados for entre Garçom/Clientes e Delivery/Clientes
    ' então fazer alterações
    '---------------------------------------------------------------------------
    If Id_Conta > 200000 Then

      ' Only ids above 200000 receive TaxaEntrega. For lower ids the window keeps its own delivery
      ' fee value.
      oFrmComanda1.TaxaServiço = TaxaServico
      oFrmComanda1.TaxaEntrega = TaxaEntrega

    End If

    oFrmComanda1.Show()

  End Sub

  ''' <summary>
  ''' Sets Enabled on the default instance of each board window tied to iOrigem, with False locking
  ''' and True unlocking. QuadroSelGarcomFoto changes two windows, and origins not listed change
  ''' nothing.
  ''' </summary>
  Public Shared Sub TravaFormularios(ByVal iOrigem As Int32, _
                                     ByVal bVal As Boolean)

    Select Case iOrigem

      Case FormOrigem.OperadorDireto, FormOrigem.QuadroSelGarcomNum
        frmQuadroContas.Enabled = bVal

      Case FormOrigem.QuadroSelGarcomFoto
        frmQuadroContas.Enabled = bVal
        frmQuadroGarcom.Enabled = bVal

      Case FormOrigem.QuadroSelMisto
        frmQuadroGarcomContas.Enabled = bVal

      Case FormOrigem.QuadroSelCliente, FormOrigem.QuadroDelivery
        frmQuadroClientes.Enabled = bVal

      Case FormOrigem.QuadroSelNumGarcConta
        frmSelecNumGarcomConta.Enabled = bVal

      Case FormOrigem.QuadroGarcomCliente
        frmQuadroGarcomClientes.Enabled = bVal

    End Select

  End Sub

  ''' <summary>
  ''' The three waiter-board origins all reload with QuadroSelGarcomFoto, and the client boards pass
  ''' False. QuadroSelNumGarcConta and any other unlisted origin reload nothing.
  ''' </summary>
  Public Shared Sub RefrescaContas(ByVal iOrigem As Int32)

    Select Case iOrigem

      Case FormOrigem.OperadorDireto, FormOrigem.QuadroSelGarcomNum, FormOrigem.QuadroSelGarcomFoto
        frmQuadroContas.RefrescaContas(FormOrigem.QuadroSelGarcomFoto)

      Case FormOrigem.QuadroSelMisto
        frmQuadroGarcomContas.RefrescaContas(FormOrigem.QuadroSelGarcomFoto)

      Case FormOrigem.QuadroSelCliente, FormOrigem.QuadroDelivery
        frmQuadroClientes.RefrescaContas(False)

      Case FormOrigem.QuadroGarcomCliente
        frmQuadroGarcomClientes.RefrescaContas(False)

    End Select

  End Sub

End Class
