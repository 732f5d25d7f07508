''' <summary>
''' Edits stay in m_DataSet and reach the table "papeis" only through SalvaDataSet.
''' </summary>
Public Class frmCadastroPapeis

   ''' <summary>
   ''' Follows the column order of the SELECT in Load; the grid code uses the same indexes 0, 1 and
   ''' 2.
   ''' </summary>
   Public Enum IndexCol
      id_papel
      papel
      nivel
   End Enum

#Region " Definições e Declarações de dados "

   ' Nome da tabela com que o formulário trabalha
   Private Const kNomeTabela As String = "papeis"

   ' Campo da tabela que possui o código (ID) do registro
   Private Const kCampoPrmKey As String = "id_papel"

   ' Conexão com o banco de dados usada no formulário
   Private oCnOleDB As OleDb.OleDbConnection

   ' DataAdapter para o DataGridView1
   Private m_DataAdapter As OleDb.OleDbDataAdapter

   Private m_DataSet As DataSet = New DataSet

   ' Indica que o último salvamento não foi concluído
   Private m_bFalhaSalvar As Boolean

#End Region

#Region " Public Methods "

   ''' <summary>
   ''' The same array goes to LerConfigForm on load and to SalvaConfigForm on close.
   ''' </summary>
   Private maDimensaoForm() As Int32 = {50, 50, 250, 580}

#End Region

#Region " Tratamento de Eventos "

   Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Me.Icon = My.Resources.Papeis_ico
      Dim msConsulta As String

      ' Lê o caminho do arquivo de recursos e dimensão do formulário
      ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

      ' MaximizeBox is off, so the form always opens at normal size.
      If Me.WindowState = FormWindowState.Maximized Then
         Me.WindowState = FormWindowState.Normal
      End If

      Try

         ' Abre uma conexão com o banco de dados
         If Not Conexao.AbreConexaoBancoDados(oCnOleDB, True, Nothing) Then
            ' Não pode conectar com banco de dados
            Throw New Exception(String.Empty)      ' Erro "silencioso"
         End If

         ' Cria uma instância de DataAdapter 
         msConsulta = String.Format("SELECT id_papel, papel, nivel FROM {0} ORDER BY {1}", kNomeTabela, kCampoPrmKey)
         m_DataAdapter = New OleDb.OleDbDataAdapter(msConsulta, oCnOleDB)

         ' Preenche o DataSet com dados da tabela "papeis"
         m_DataAdapter.Fill(m_DataSet)

         ' Determina a chave primária da tabela "papeis"
         With m_DataSet.Tables(0)
            ' Makes id_papel unique in memory, so a duplicate id on a new row raises an error.
            .PrimaryKey = New DataColumn() {.Columns(kCampoPrmKey)}
         End With

         ' Liga os controles aos dados da tabela.
         Me.BindingSource1.DataSource = m_DataSet.Tables(0)
         Me.BindingNavigator1.BindingSource = Me.BindingSource1
         Me.DataGridView1.DataSource = Me.BindingSource1

      Catch oExc As Exception
         MessageBox.Show(oExc.Message, "frmCadastroPapeis.Load")

      Finally
         ' The connection stays closed after loading, so SalvaDataSet must open it again.
         oCnOleDB.Close()
      End Try

      ' Only levels 0 and 1 see the delete button, and the navigator is enabled only at level 0.
      Me.BindingNavigatorDeleteItem.Visible = (gidNivel < 2)

   End Sub

   Private Sub Formulario_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
      Me.BindingNavigator1.Enabled = (gidNivel = 0)
      Me.BindingNavigatorPrint.Visible = False
      ConfiguraDataGridView()
   End Sub

   Private Sub Formulario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
   If Not WindowState = FormWindowState.Minimized Then
      ' Minimum size is 580 x 230. At that size the panel is 560 x 191 and the grid is 154 high.
      If Me.Width < 580 Then Me.Width = 580
      If Me.Height < 230 Then Me.Height = 230

      Panel1.Height = Me.Height - 39
      Panel1.Width = Me.Width - 20

      DataGridView1.Height = Panel1.Height - 37
   End If
   End Sub

   Private Sub Formulario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      ' Any error here is skipped and the form still closes.
      On Error Resume Next

      ' Por Default, não devo cancelar o encerramento do aplicativo
      e.Cancel = False

      ' Interrompe Edição
      BindingSource1.EndEdit()

      ' Se houve alteração nos dados, usuário decide se deseja salvar ou não
      If m_DataSet.HasChanges() Then
         Select Case MessageBox.Show("Houve alterações nos registros. Deseja Salva-los?", "Salva Dados", _
                                     MessageBoxButtons.YesNoCancel, _
                                     MessageBoxIcon.Question, _
                                     MessageBoxDefaultButton.Button1)
            Case Windows.Forms.DialogResult.Yes
               ' The save shows its own errors; the form stays open if it fails.
               m_bFalhaSalvar = False
               BindingNavigatorSaveItem_Click(Me.BindingNavigatorSaveItem, New System.EventArgs())
               e.Cancel = m_bFalhaSalvar

            Case Windows.Forms.DialogResult.No
               ' Não faz "Update)" na tabela

            Case Else
               ' Cancela encerramento
               e.Cancel = True
         End Select
      End If
   End Sub

   Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
      ' Este evento ocorre ao final da execução do fechamento do form

      ' Salva nome e caminho do arquivo de configuração, dimensões e posição da janela
      ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)

      ' Fecha a conexão com o banco de dados. O form deixa de estar disponível 
      ' na memória apenas depois desta instrução.
      oCnOleDB.Dispose()
      Me.Dispose()
   End Sub

   Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
      BindingNavigatorHelp.PerformClick()
   End Sub


   ''' <summary>
   ''' AddNew moves Position to the new row, which is why Position indexes the grid row below.
   ''' </summary>
   Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
      BindingSource1.AddNew()
      ' Mono's BindingSource.AddNew leaves Position where it was; .NET moves it to the new row.
      BindingSource1.Position = BindingSource1.Count - 1
      ' The id cell is editable only until the next save or cancel sets it back.
      DataGridView1.Columns(0).ReadOnly = False
      Dim iProximo As Integer = CInt(ProximoCodigo(oCnOleDB, kNomeTabela, kCampoPrmKey))
      Dim oMaior As Object = m_DataSet.Tables(0).Compute("MAX(" & kCampoPrmKey & ")", String.Empty)
      If Not IsDBNull(oMaior) AndAlso CInt(oMaior) >= iProximo Then iProximo = CInt(oMaior) + 1
      DataGridView1.Rows(Me.BindingSource1.Position).Cells(0).Value = iProximo
      DataGridView1.Focus()
      My.Computer.Keyboard.SendKeys("{TAB}", True)
   End Sub

   Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click
      Try
         ' The pending cell edit is committed to the table first, so HasChanges sees it.
         Me.Validate()
         Me.BindingSource1.EndEdit()
         Me.DataGridView1.EndEdit()
         SalvaDataSet()

      Catch erro As Exception
         m_bFalhaSalvar = True
         MessageBox.Show(erro.Message)

      Finally
         DataGridView1.Columns(0).ReadOnly = True
      End Try
   End Sub

   Private Sub CancelaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorCancela.Click
      ' Also drops a row just added with AddNew.
      BindingSource1.CancelEdit()
      DataGridView1.CancelEdit()
      DataGridView1.Columns(0).ReadOnly = True
   End Sub

   Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click

      Try
         If BindingSource1.Count > 0 Then
            ' The role with id 1 can never be deleted.
            If CInt(DataGridView1.Rows(BindingSource1.Position).Cells(0).Value) = 1 Then
               MessageBox.Show(My.Resources.F16_MSG_EXCLUIR_ADM_PRINC, My.Resources.F16_TIT_EXCLUIR_ADM_PRINC, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
               Dim sIdentific As String = DataGridView1.Rows(BindingSource1.Position).Cells(1).Value.ToString
               If MensagemExclusao(sIdentific) = Windows.Forms.DialogResult.Yes Then
                  ' The row is only marked as deleted in the DataSet; the database changes on
                  ' save.
                  BindingSource1.RemoveCurrent()
               End If
            End If
         End If

      Catch erro As Exception
         MessageBox.Show(erro.Message, "frmCadastroPapeis.BindingNavigatoDeleteItem")
      End Try

   End Sub

   Private Sub Refresca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorRefresca.Click
      Try
         ' Unsaved edits are thrown away here without asking, not saved.
         m_DataSet.AcceptChanges()
         m_DataSet.Clear()
         m_DataAdapter.Fill(m_DataSet)

         DataGridView1.Refresh()
      Catch erro As Exception
         MessageBox.Show(erro.Message, "frmCadastroPapeis.Refresca_Click")
      End Try
   End Sub

   Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
      Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Cadastro_de_Funcoes)
   End Sub

   Private Sub SairToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
      Me.Close()
   End Sub


#End Region

#Region " Métodos Privados "

   ''' <summary>
   ''' Does nothing when there are no pending changes.
   ''' </summary>
   Private Sub SalvaDataSet()

      ' Salva o DataSet completo no BD
      If m_DataSet.HasChanges() Then

         Try

            ' Abre uma conexão com o banco de dados
            oCnOleDB.Open()

            SalvaDados.SalvaDataSet(oCnOleDB, m_DataSet, kNomeTabela, Nothing, Nothing, Nothing)

         Catch erro As Exception
            m_bFalhaSalvar = True
            MessageBox.Show(erro.Message, "frmCadastroPapeis.SalvaDataSet: papeis")

         Finally
            oCnOleDB.Close()
         End Try

      End If

   End Sub

   ' Se UsuárioDeleta uma linha pela tecla "DEL" do DataGridView
   Private Sub DataGridView1_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles DataGridView1.UserDeletingRow
      ' The DEL key goes through the same id 1 check and confirmation as the delete button.
      e.Cancel = True
      BindingNavigatorDeleteItem.PerformClick()
   End Sub

   Private Sub ConfiguraDataGridView()
      ' Estabelece parâmetros do DataGridView

      On Error Resume Next

      With Me.DataGridView1
         .Columns(0).Width = 75
         .Columns(0).HeaderText = "id"

         .Columns(1).Width = 360
         .Columns(1).HeaderText = FirstCharToLower(My.Resources.ALL_TIT_FUNCAO)

         ' Nível
         .Columns(2).Width = 70
         .Columns(2).HeaderText = My.Resources.F16_COL_DATAGRID_NIVEL

         .Rows(0).ReadOnly = True
         .Columns(0).ReadOnly = True
      End With
   End Sub

#End Region

End Class
