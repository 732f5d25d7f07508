Imports Comanda.c_ListView
Imports System.Data.OleDb ' provides access to databases through OLE DB
Imports System.Windows.Forms

Imports Comanda.Converte

Imports Comanda.Conexao
Imports Comanda.ConfigForm
Imports Comanda.PosicaoListView
Imports Comanda.Oper_Diversas
Imports Comanda.Oper_Dados
Imports Comanda.SalvaDados
Imports Comanda.Ambiente


Public Class frmCadastroUsuarios


   '###################################################################################################################################
   '############################  TABELA  E FORMULARIO UTILIZADO PARA CADASTRO DE USUARIOS  ###########################################
   '###################################################################################################################################

   ' ****************************************************************************************
   ' *******  FORMULARIO PARA CADASTRO E MANUTENÇÃO DE USUARIOS DO SITEMA  ******************
   ' ******************************************************************************************

   Private Const kNomeTabela As String = "Usuarios" ' nome do tabela do form'
   Private Const kCampoPrmKey As String = "Id_Usuario" ' nome da PrimraKey da tabela'
   Private Const kTamSenha As Integer = 4 ' tamanho minino da senha de acesso...

   Private oCnOleDB As OleDbConnection

   Private m_DataSet As New DataSet ' DataSet exclusivo deste formulário (caso haja mais de uma tabela ou query o dataset irá armazenar todos aqui)

   Private maDimensaoForm() As Integer = {50, 50, 465, 578}

   Private mbAddNewItem As Boolean = False ' quando esta com true; usuário clicou no botão NOVO
   Private mbEditItem As Boolean = False ' quando esta com true; usuário está editando um registro
   Private Codifica As New Encryptação

   '**************************************************************************************************************************'
   '***************    PARTE- ROTINAS DE NAVEGAÇÃO   *************************************************************************'
   '**************************************************************************************************************************'

   '-------------------------EVENTOS DO FORMULÁRIO-------------------------------------------------------
   Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      Me.Icon = My.Resources.Clientes_ico

      LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

      If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal

      If AbreConexaoBancoDados(oCnOleDB, True, Nothing) Then

         Try
            oCnOleDB.Close()

            CarregaCombox()

            Call LerDados()

            LerRegistro(-1)

            BindingSource1.DataSource = m_DataSet.Tables(0)
            Me.BindingNavigator1.BindingSource = Me.BindingSource1
            Call AssociarDataBinding() ' associa os campos do form ao DataBind...caso seja INCLUIDO ou ALTERADO o registro do DataSet

            AtivaBotoes(False)

         Catch ex As Exception
            If ex.Message <> String.Empty Then
               MessageBox.Show(ex.Message, "frmCadastroUsuarios.Load")
            End If
         Finally
         End Try
      End If
   End Sub

   Private Sub Formulario_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
      Codigo.ReadOnly = True
      Me.BindingNavigatorDeleteItem.Visible = (gidNivel = 0)
      If gbLiberarWidthForm Then Me.MaximumSize = New System.Drawing.Size(600, 1000) Else Me.MaximumSize = New System.Drawing.Size(578, 1000)

      Me.PesquisaTextBox.Focus() ' coloca o cursor para digitacao na caixa de Pesquisa

   End Sub


   Private Sub frmCadastroUsuarios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      On Error Resume Next
      Dim ipgto_ok As Integer

      e.Cancel = False

      Me.BindingSource1.EndEdit()
      If gidNivel = 0 Then ' se o usuario logado não for adm, então não poderá alterar as formas de pagto
         If m_DataSet.HasChanges Then
            ipgto_ok = MessageBox.Show("Houve alteração no registro. Deseja Salvar?", "Salva Dados", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            Select Case ipgto_ok
               Case 6 '-- sim
                  BindingNavigatorSaveItem_Click(BindingNavigatorSaveItem, New System.EventArgs)
                  e.Cancel = m_DataSet.HasChanges

               Case 2 '-- Cancel
                  e.Cancel = True
            End Select
         End If
      End If
   End Sub

   Private Sub frmCadastroUsuarios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
      SalvaConfigForm(Me, maDimensaoForm, Nothing)

      oCnOleDB.Dispose()
      Me.Dispose()
   End Sub


   Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
      BindingNavigatorHelp.PerformClick()
   End Sub

   '-------------------------------------------------------------------------------------------------------------------------------------
   '------------------------------------------------------ROTINAS DE USO ESPECÍFICO---------------------------------------------------------'
   '-------------------------------------------------------------------------------------------------------------------------------------
   Private Sub CarregaCombox()
      Dim sSQL As String
      Try
         oCnOleDB.Open()

         ' ComboBox para exibir os Papeis / funções de usuário do sistem'
         sSQL = "SELECT Id_Papel, Papel, Nivel " & _
                "FROM Papeis " & _
                "ORDER BY Id_Papel"
         CarregaComboBox(Papel_ComboBox, oCnOleDB, sSQL, "id_papel", "papel", 1, -1, FlatStyle.System)

         ' ComboBox para exibir os garçons com garçom ou seja como usuários não garçon ou administrador'
         sSQL = "SELECT Id_Garcom, Nome " & _
                "FROM Garcons " & _
                "ORDER BY Nome"
         CarregaComboBox(Garcons_ComboBox, oCnOleDB, sSQL, "id_garcom", "nome", 0, -1, FlatStyle.System)


      Catch ex As Exception
         MessageBox.Show(ex.Message, "frmCadastroUsuarios.CarregaCombox")
      Finally
         oCnOleDB.Close()
      End Try
   End Sub


   Private Sub AssociarDataBinding()
      Try
         ' cria as linhas (Rows) que serão associadas aos campos no formulário
         Me.Codigo.DataBindings.Add(New Binding("Text", BindingSource1, kCampoPrmKey, True))
         Me.Usuario.DataBindings.Add(New Binding("Text", Me.BindingSource1, "Usuario", True))
         Me.Login.DataBindings.Add(New Binding("Text", Me.BindingSource1, "Login", True))
         Me.Papel_ComboBox.DataBindings.Add(New Binding("SelectedValue", Me.BindingSource1, "Id_Papel", True))
         Me.Senha.DataBindings.Add(New Binding("Text", Me.BindingSource1, "Senha", True))
         Me.Controle.DataBindings.Add(New Binding("Text", Me.BindingSource1, "Controle", True))
         Me.Garcons_ComboBox.DataBindings.Add(New Binding("SelectedValue", Me.BindingSource1, "Id_Garcom", True))

      Catch ex As Exception
         MessageBox.Show(ex.Message, "frmCadastroUsuarios.AssociarDataBinding")
      Finally
      End Try
   End Sub


   Private Sub LerDados()
      Dim dt As DataTable
      Dim ssql As String

      Try

         oCnOleDB.Open()

         ssql = "SELECT u.Id_Usuario, u.Usuario, p.Papel FROM Usuarios AS u INNER JOIN Papeis AS p ON u.Id_Papel = p.Id_Papel ORDER BY u.Id_Papel, u.Usuario"
         dt = GetDataTable(oCnOleDB, ssql)

         Call CarregaListView1(dt)
         dt.Dispose()

      Catch ex As Exception
         MessageBox.Show(ex.Message, "frmCadastroUsuarios.lerDados")
      Finally
         oCnOleDB.Close()
      End Try

   End Sub


   Private Sub LerRegistro(ByVal Id_Usuario As Integer)
      Dim sSQL As String
      Dim iUserSelected As Integer

      If SalvouAlteração() AndAlso m_DataSet.HasChanges Then ' se esta habilitado a edição ou adição de um item; verifica se há necessidade de salvar o que foi editado
         Exit Sub ' a failed save keeps its edits
      End If

      Try
         ' limpo o DtaSet para nao confundir o DataBind qndo digita inicial do produto e teclo enter,

         m_DataSet.Clear()

      Catch ex As Exception
      End Try

      iUserSelected = -1

      Try

         oCnOleDB.Open()
         sSQL = "SELECT Id_Usuario, Usuario, Login, Id_Papel, Senha, Controle, Id_Garcom FROM Usuarios WHERE Id_Usuario = @Id_Usuario"
         Call GetDataSet(m_DataSet, oCnOleDB, sSQL, "@Id_Usuario", Id_Usuario)

         With m_DataSet.Tables(0)
            .PrimaryKey = New DataColumn() {.Columns(kCampoPrmKey)}
         End With

         If m_DataSet.Tables(0).Rows.Count > 0 Then
            mbEditItem = True
            AtivaBotoes(True)
            m_DataSet.AcceptChanges()

            Senha1.Text = Codifica.DesEncrypta(Me.Senha.Text.Trim, Me.Login.Text.Trim.ToLower) ' a senha que esta no Dataset esta criptografada
            ' recupera a senha e coloca na caixa de texto sem criptografar
            ' campos senha1 só apareçe se o Painel de edição estiver visível
            Senha2.Text = Senha1.Text

            If Panel1.Visible = False Then
               ' chama a rountina que esconde o GroupBox que exibe os registros; caso opçao seja exibicao total da tela
               MaxListViewButton.PerformClick()
            End If

            iUserSelected = m_DataSet.Tables(0).Rows(0)(kCampoPrmKey)

         End If

      Catch ex As Exception
         MessageBox.Show(ex.Message, "frmCadastroUsuarios.Registro")
      Finally
         oCnOleDB.Close()
      End Try

      If iUserSelected > -1 Then ConfigConfTipoUsuario(iUserSelected)

   End Sub


   '*****   FUNÇÕES PARA INCLUIR, EXCLUIR E SALVAR DADOS NO DATABASE ACCESS *******************************

   Private Sub ConfigConfTipoUsuario(ByVal IdUserSelected As Integer)
      ' se o registro selecionado for o ADM PRINCIPAL (ID_USUARIO = 1) e o usuário logado não for ele, não pode alterar este registro
      Panel1.Enabled = Not (gidUsuario > 1 And IdUserSelected = 1)

      If gidUsuario = 1 And IdUserSelected = 1 Then ' Se o usuario logado é o admin principal e o Id_Usuario selecionado é o admin principal 
         ' nao pode alterar o login deste
         Me.Login.Enabled = False
         ' o papel do ADM principal é sempre 1; se ao carregar o registro o valor não for 1, grava a alteração no banco
         If CInt(m_DataSet.Tables(0).Rows(0).Item("Id_Papel")) <> 1 Then
            m_DataSet.Tables(0).Rows(0).Item("Id_Papel") = 1
            BindingNavigatorSaveItem.PerformClick()
         End If

         If Not Me.Login.Text.Equals("admin") Then
            Me.Login.Text = "admin"
         End If

      Else
         Me.Login.Enabled = True
      End If

      Papel_ComboBox.Enabled = Me.Login.Enabled
      LerLoginWindows_Button.Enabled = Me.Login.Enabled

   End Sub

   Private Function SalvouAlteração() As Boolean
      On Error Resume Next
      Dim iSalvaAlt As Integer

      BindingSource1.EndEdit() ' confirmo qualquer alteração no  registro do dataset antes de fazer cpng

      If gidNivel = 0 Then ' se o usuario logado não for adm, então não poderá alterar as formas de pagto
         If m_DataSet.HasChanges Then ' verifica se houve realmente alguma alteração no registro selecionado. Se teve salva 
            iSalvaAlt = MessageBox.Show("Houve alteração no registro editado. Deseja salvar?", "Salva alteração", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            Select Case iSalvaAlt
               Case 6 '-- sim
                  If DadosOK() Then
                     Me.Validate()
                     Oper_Diversas.GravaVinculos(BindingSource1)
                     BindingSource1.EndEdit()
                     Call SalvaDataSet() ' SE TEM ALTERAÇÕES NO REGISTRO SALVA.

                     SalvouAlteração = True ' teve alteração e salvou
                  End If
               Case 7 ' não quer salvar alt
                  BindingSource1.CancelEdit()
               Case Else
            End Select
         End If
      End If
   End Function

   Private Sub SalvaDataSet()
      ' OBSERVAÇÃO: AS FUNÇÕES DE ATUALIZAÇÃO DOS BANCOS DE DADOS TRABALHAM COM DATSET PARA DEIXAR PESQUISA LIMPA E 
      ' SALVAR REGISTRO AUTOMÁTICO SE TIVER ALTERADO
      Dim ipos As Integer
      Dim baSalvou() As Boolean

      If m_DataSet.HasChanges Then
         ipos = PosicaoListView.GuardaPosicaoListView(ListView1, mbAddNewItem, mbEditItem, Codigo.Text)

         ReDim baSalvou(2)

         Try
            oCnOleDB.Open()

            Call SalvaDados.SalvaDataSet(oCnOleDB, m_DataSet, kNomeTabela, baSalvou, Nothing, Nothing)

         Catch ex As Exception
            MessageBox.Show(ex.Message, "frmCadastrosUsuarios.SalvaDataSet: Usuarios")
         Finally
            oCnOleDB.Close()
         End Try

         ' apos salvar registro... recarrego o ListView com os dados atualizados'
         Call LerDados()

         Call PosicaoListView.RetornaPosicaoListView(ListView1, ipos, mbAddNewItem)

         AtivaBotoes(False)

         If baSalvou(1) Then VerSeAlterouLoginUserLogado(m_DataSet.Tables(0))
      End If
   End Sub

   Private Sub PosicionaItemListView(ByVal idxlst As Integer)
      ListView1.Items.Item(idxlst).Selected = True
      ListView1.Items.Item(idxlst).EnsureVisible()
   End Sub

   '*** NÃO PERMIT, UM AO LER A TECLA, NÃO EXIBIR NADA NA CX DE TEXTO. DAI SÓ ACEITA O NUMERO
   Private Sub Codigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codigo.KeyPress
      SoNumero(e.KeyChar, 0, "")
   End Sub

   '*****   VAI PASSANDO OS DADOS DE UMA TEXTBOX PARA A OUTRA E CONFIRMANDO COM O ENTER

   Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
   Login.KeyDown, Usuario.KeyDown, Senha1.KeyDown, Senha2.KeyDown, Papel_ComboBox.KeyDown, Codigo.KeyDown
      If e.KeyValue = Keys.Enter Then
         SendKeys.Send("{Tab}")
      End If
   End Sub

   '***** PEGA O LOGIN FORNECIDO PELO WINDOWS
   Private Sub LerLoginWindows_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LerLoginWindows_Button.Click
      Login.Text = UsuarioLogado.ToLower.Trim
   End Sub

   '*****  VERIFICA SE OS DADOS ESTAO OK ANTES DE INCLUIR OU ALTERAR NO DATABASE

   Private Function DadosOK() As Boolean
      Dim iCodigo As Integer

      Dim bEstaOK As Boolean = False

      iCodigo = CToInt(Codigo.Text, 0)

      If iCodigo = 0 Then
         MessageBox.Show(My.Resources.F18_MSG_CODIGO_BRANCO, My.Resources.ALL_TIT_CODIGO, MessageBoxButtons.OK, MessageBoxIcon.Information)
         Codigo.Focus()
      ElseIf Usuario.Text.Trim.Length = 0 Then
         MessageBox.Show(My.Resources.F18_MSG_NOME_BRANCO, My.Resources.ALL_TIT_NOME, MessageBoxButtons.OK, MessageBoxIcon.Information)
      ElseIf Me.Login.Text.Trim.Length = 0 Then
         MessageBox.Show(My.Resources.F18_MSG_LOGIN_BRANCO, "Login", MessageBoxButtons.OK, MessageBoxIcon.Information)
         Me.Login.Focus()
      ElseIf Papel_ComboBox.SelectedIndex = -1 Then
         MessageBox.Show(My.Resources.F18_MSG_FUNCAO_BRANCO, My.Resources.ALL_TIT_FUNCAO, MessageBoxButtons.OK, MessageBoxIcon.Information)
         Papel_ComboBox.Focus()

         ' A PARTIR DESTE PONTO ROTINA DE SENHA
      ElseIf Senha1.Text.Trim.Length = 0 Then
         MessageBox.Show(My.Resources.F18_MSG_SENHA_BRANCO, My.Resources.F18_TIT_SENHA, MessageBoxButtons.OK, MessageBoxIcon.Information)
         Senha1.Focus()
      ElseIf Senha1.Text.Trim.Length < kTamSenha Then
         MessageBox.Show(String.Format(My.Resources.F04_MSG_TAMANHO_SENHA, kTamSenha), My.Resources.F04_TIT_TAMANHO_SENHA, MessageBoxButtons.OK, MessageBoxIcon.Information)
         Senha1.Focus()
      ElseIf Senha2.Text.Trim <> Senha1.Text.Trim Then
         MessageBox.Show(My.Resources.F18_MSG_SENHA_DIFEREM, My.Resources.F18_TIT_SENHA, MessageBoxButtons.OK, MessageBoxIcon.Information)
         Senha2.Focus()
         ' ROTINA PARA AS CONDIÇÕES ESTABELECIDAS ABAIXO:
         '   -> 1- GESTAO DE USUARIO NO SISTEMA NOVOS (GARÇON, CAIXA OU GERENCIA)
         '         A- APENAS ADMINISTRADOR PRINCIPAL PODE FAZER ALTERAÇÕES NO ADMIN PRINCIPAL, 
      ElseIf iCodigo = 1 And gidUsuario <> 1 Then
         MessageBox.Show(My.Resources.F18_MSG_SO_ADM_PRINC_PODE_ALTERAR, My.Resources.ALL_TIT_ADM_PRINCIPAL, MessageBoxButtons.OK, MessageBoxIcon.Information)
         BindingNavigatorCancela.PerformClick()

      ElseIf iCodigo = 1 AndAlso CInt(Papel_ComboBox.SelectedValue) > 1 Then
         MessageBox.Show(My.Resources.F18_MSG_ALT_FUNCAO_NAO_PERMITIDO, My.Resources.ALL_TIT_ADM_PRINCIPAL, MessageBoxButtons.OK, MessageBoxIcon.Information)
         BindingNavigatorCancela.PerformClick()
      Else
         bEstaOK = True

         Call ConfiguraSenhaeControle()
      End If

      If Not bEstaOK Then
         If Not mbAddNewItem Then BindingSource1.CancelEdit()
      End If

      Return bEstaOK

   End Function

   Private Sub ConfiguraSenhaeControle()
      Try
         Me.Login.Text = Me.Login.Text.Trim
         Senha1.Text = Senha1.Text.Trim
         Senha.Text = Codifica.Encrypta(Senha1.Text, Me.Login.Text.ToLower)
         Controle.Text = GeraControle.GetControle(Me.Login.Text.ToLower, Senha1.Text, CInt(Papel_ComboBox.SelectedValue), 25)
      Catch ex As Exception
         MessageBox.Show(ex.Message, "frmCadastroUsuarios.ConfiguraSenhaeControle")
      End Try

   End Sub

   '*********************************   EVENTOS DOS BOTOES   ***********************************

   Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click

      Try
         If BindingSource1.Count > 0 Then m_DataSet.Clear()
      Catch ex As Exception
      End Try

      If Panel1.Visible = False Then
         ' chama a rountina que esconde o GroupBox que exibe os registros; caso opçao seja exibicao total da tela
         MaxListViewButton.PerformClick()
      End If

      Try
         Codigo.ReadOnly = False

         Codigo.Focus() ' deixo o focu no codigo do produto para lançar o Cod_Produto
         BindingSource1.AddNew()
         mbAddNewItem = True

         AtivaBotoes(True)

         Call AtribuiValorPadrao()
         Usuario.Focus()

      Catch ex As Exception
         MessageBox.Show(ex.Message)
      End Try
   End Sub


   Private Sub AtribuiValorPadrao()
      On Error Resume Next
      Codigo.Text = Oper_Dados.ProximoCodigo(oCnOleDB, kNomeTabela, kCampoPrmKey)
      Senha1.Text = ""
      Senha2.Text = Senha1.Text ' confirma senha padrao

      Papel_ComboBox.SelectedIndex = 3
   End Sub


   Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click
      Try
         If DadosOK() Then
            PesquisaTextBox.Focus() ' muda o cursor para a caixa de texto da Pesquisa de Registro

            Me.Validate()
            Oper_Diversas.GravaVinculos(BindingSource1)
            BindingSource1.EndEdit()
            Call SalvaDataSet()

            Codigo.ReadOnly = True
         End If

      Catch ex As Exception
         MessageBox.Show(ex.Message)
      End Try
   End Sub

   Private Sub CancelaToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorCancela.Click
      Try
         BindingSource1.CancelEdit() ' qndo clica nOVO E DEPOIS CANCELA REGISTRO...limpo o registro para que o proximo novo saia limpo
         m_DataSet.Clear()
         AtivaBotoes(False)
         PesquisaTextBox.Focus() ' retorna o cursor para a caixa de pesquisa de registros

      Catch ex As Exception
      Finally
         Codigo.ReadOnly = True
      End Try
   End Sub

   Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
      On Error Resume Next
      Dim sDescr As String
      If BindingSource1.Count > 0 Then ' só exclui quando existir pelom menos um item do DataSet
         sDescr = m_DataSet.Tables(0).Rows(BindingSource1.Position).Item("Usuario").ToString

         If MensagemExclusao(sDescr) = Windows.Forms.DialogResult.Yes Then
            If PodeExcluirUsuario() Then
               BindingSource1.RemoveCurrent()
               Call SalvaDataSet() ' SALVA O REGISTRO AUTOMATICAMENTE
            End If
         End If
      End If
   End Sub

   Private Function PodeExcluirUsuario() As Boolean
      Dim IdUsuario, NivelUsarioEcluido, NivelUsuLogado As Integer
      Dim dtPapel As DataTable
      Dim iRetorno As Boolean = False

      Try
         NivelUsarioEcluido = 0
         NivelUsuLogado = m_DataSet.Tables(0).Rows(BindingSource1.Position)("Id_Papel")
         dtPapel = Papel_ComboBox.DataSource
         For Each Rw As DataRow In dtPapel.Rows
            If CInt(Rw("Id_Papel")) = NivelUsuLogado Then
               NivelUsarioEcluido = CInt(Rw("Nivel"))
               Exit For
            End If
         Next

         IdUsuario = CToInt(Codigo.Text, 0)

         If IdUsuario = gidUsuario Then
            MessageBox.Show(My.Resources.F18_MSG_EXCLUSAO_DE_USUARIO, My.Resources.F18_TIT_EXCLUSAO_DE_USUARIO, MessageBoxButtons.OK)
            iRetorno = False
         ElseIf IdUsuario = 1 Then
            MessageBox.Show(My.Resources.F18_MSG_EXCLUSAO_DE_ADMIN, My.Resources.F18_TIT_EXCLUSAO_DE_USUARIO)
            iRetorno = False
         ElseIf gidNivel > NivelUsarioEcluido Then
            MessageBox.Show(My.Resources.F18_MSG_NIVEL_USUARIO, My.Resources.F18_TIT_EXCLUSAO_DE_USUARIO)
            iRetorno = False
         Else
            iRetorno = True
         End If
      Catch ex As Exception
         MessageBox.Show(ex.Message, "frmCadastroUsuarios.PodeExcluirUsuario")
      Finally

      End Try
      Return iRetorno
   End Function

   Private Sub RefrescaToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorRefresca.Click
      ' apenas recarrega os combos se não estiver editando um registro, 
      ' para não perder as alterações sendo feita no registro em edição
      If Not mbAddNewItem AndAlso Not mbEditItem Then CarregaCombox()
      Call LerDados()
   End Sub


   Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
      On Error Resume Next

      Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Cadastro_de_Usuarios)

   End Sub

   Private Sub SairToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
      Me.Close()
   End Sub


   Private Sub BuscaRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorBusca.Click
      PesquisaTextBox.Focus()
   End Sub

   Private Sub AtivaBotoes(ByVal bval As Boolean)
      Panel1.Enabled = bval
      BindingNavigatorSaveItem.Enabled = bval
      BindingNavigatorCancela.Enabled = bval

      BindingNavigatorDeleteItem.Enabled = (mbEditItem AndAlso bval)
      BindingNavigatorAddNewItem.Enabled = Not bval

      If bval = False Then
         mbAddNewItem = bval
         mbEditItem = bval
      End If
   End Sub

   Private Sub MaxListViewButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaxListViewButton.Click
      On Error Resume Next
      ' Minimiza ou maxmiza a lista de imaganes do lado esquerdo

      If Panel1.Visible = False OrElse Not (mbAddNewItem OrElse mbEditItem) Then


         If Panel1.Visible Then
            GroupBox1.Location = New System.Drawing.Point(9, 27)
            GroupBox1.Height = Me.Height - 75
            Call ToolTip1.SetToolTip(MaxListViewButton, My.Resources.ALL_MINIMIZA_LISTA_ABAIXO)
            Me.PesquisaTextBox.Focus() ' após exibir o produto retorna o cursos para pesquisar o próximo produto

         Else
            GroupBox1.Location = New System.Drawing.Point(9, 213)
            GroupBox1.Height = Me.Height - 261
            Call ToolTip1.SetToolTip(MaxListViewButton, My.Resources.ALL_MAXIMIZA_LISTA_ABAIXO)
         End If

         ListView1.Height = GroupBox1.Height - 51
         Panel1.Visible = Not Panel1.Visible

      End If
   End Sub


   '*****  FUNÇÕES PARA INCLUIR, EXCLUIR E SALVAR DADOS NO DATABASE ACCESS *******************************
   Private Sub CarregaListView1(ByRef dt As DataTable)
      On Error Resume Next
      ' Cria as colunas do ListView
      With ListView1
         .Clear() ' loa também é usado para apagar os itens qndo atualiza registros
         .View = View.Details
         .FullRowSelect = True
         .MultiSelect = False
         .GridLines = True
         .Columns.Add(My.Resources.ALL_TIT_DESCRICAO, 325, HorizontalAlignment.Left)
         .Columns.Add(My.Resources.ALL_TIT_CODIGO, 50, HorizontalAlignment.Right)
         .Columns.Add(My.Resources.ALL_TIT_FUNCAO, 120, HorizontalAlignment.Left)

      End With
      IncluiItemsListView1(dt)
   End Sub

   Private Sub IncluiItemsListView1(ByVal dt As DataTable)
      On Error Resume Next
      Dim item As ListViewItem
      With ListView1
         For Each Rw As DataRow In dt.Rows
            item = New ListViewItem(Rw.Item("usuario").ToString, 0)
            item.Name = Rw.Item(kCampoPrmKey).ToString
            item.SubItems.Add(Rw.Item(kCampoPrmKey).ToString)
            item.SubItems.Add(Rw.Item("papel").ToString)

            item.Tag = Rw.Item(kCampoPrmKey)

            .Items.Add(item)
         Next
      End With

   End Sub


   '*****   TRABALHAR COM ITENS/EVENTOS DO LISTVIEW **************************************************
   Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
      Dim i As Integer = -1
      Try
         i = ListView1.SelectedItems.Item(0).Tag
         If i > -1 Then LerRegistro(i)

      Catch ex As Exception

      End Try
   End Sub

   Private Sub ListView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.GotFocus
      Dim i As Integer = -1

      For Each item As ListViewItem In ListView1.SelectedItems
         i = item.Index
         Exit For
      Next

      If i = -1 Then ListView1.Items(0).Selected = True

   End Sub

   Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
      If e.KeyValue = Keys.Enter Then
         ListView1_Click(sender, New System.EventArgs)

      ElseIf e.KeyValue = Keys.Delete Then
         ListView1_Click(sender, New System.EventArgs)
         ' Like the delete button, only for gidNivel 0.
         If gidNivel = 0 Then BindingNavigatorDeleteItem_Click(sender, New System.EventArgs)
      End If
   End Sub

   Private Sub ExcluiItemListView(ByVal Id As String)
      On Error Resume Next
      Dim i As Integer

      With ListView1
         i = .Items.IndexOfKey(Id)
         If i > -1 Then .Items(i).Remove()
      End With
   End Sub


   '*****   TRABALHAR COM EVENTOS DE BUSCA DE REGISTRO  ****************************************************
   Private Sub PesquisaTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PesquisaTextBox.TextChanged
      On Error Resume Next
      Dim ia As Integer

      ia = BuscaIndexItem(ListView1, PesquisaTextBox.Text)
      If ia > -1 Then
         ListView1.Items(ia).Selected = True
         ListView1.Items(ia).EnsureVisible()
      End If
   End Sub

   Private Sub PesquisaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PesquisaTextBox.KeyPress
      On Error Resume Next
      Dim ia As Integer
      If Asc(e.KeyChar) = 13 Then
         If PesquisaTextBox.Text <> "" Then ' se o codigo tiver em branco nao buscar'
            ia = BuscaIndexItem(ListView1, PesquisaTextBox.Text)
            If ia > -1 Then
               With ListView1
                  PesquisaTextBox.Text = .Items(ia).SubItems(0).Text
                  .Items(ia).Selected = True
                  .Items(ia).EnsureVisible()
               End With
               '-- chamo o evento ListView1 clique com sender para exibir o registro 
               ListView1_Click(sender, New System.EventArgs)
            Else
               PesquisaTextBox.Text = String.Empty
               PesquisaTextBox.Focus()
            End If
         End If
         e.KeyChar = ChrW(0)
         e.Handled = True
      End If
   End Sub


   Private Sub VerSeAlterouLoginUserLogado(ByRef dt As DataTable)
      Try
         For Each Rw As DataRow In dt.Rows
            If Rw(kCampoPrmKey).Equals(gidUsuario) Then
               gsLoginUser = Rw("login").ToString
               gsNomeUsuario = Rw("usuario").ToString
               gidGarcom = CToInt(Rw("id_garcom"), 0)
               MDIParent1.TrocaUsuario_ToolStripMenuItem.Text = "Logoff de " & gsLoginUser
               Exit For
            End If
         Next
      Catch ex As Exception

      End Try
   End Sub
End Class
