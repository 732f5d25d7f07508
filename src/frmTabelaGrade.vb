''' <summary>
''' Grid editor for a single table. The caller sets the write-only properties before showing the
''' form. Load uses StrSql and the parameters, and Shown lays out the columns using Tabela and the
''' key and column lists.
''' </summary>
Public Class frmTabelaGrade
    Private msTabela As String = String.Empty
    Private msStrSql As String = String.Empty
    Private oPrimaryKey() As Object = Nothing
    Private oPrmKeyAux() As Object = Nothing
    Private oColumnOcultar() As Object = Nothing
    Private oColumnReadOnly() As Object = Nothing
    Private mbPermissaoSoAdm As Boolean = False
    Private mbBotãoImpressão As Boolean = False
    Private msKeyHelp As String = String.Empty
    Private m_DataAdapter As System.Data.OleDb.OleDbDataAdapter = Nothing
    Private m_Cn As System.Data.OleDb.OleDbConnection = Nothing
    Private m_DataSet As New DataSet
    Private mMascaraQuantidade As String = "###,###,##0"
    'Usado para passar parâmetros para consulta no PreencheDataSet
    Private maNomeParametro() As String = Nothing
    Private maValorParametro() As Object = Nothing
    ''' <summary>
    ''' Default geometry passed to ConfigForm on load and close. Only indexes 2 and 3 can be changed
    ''' from outside, through AlturaFormulario and LarguraFormulario.
    ''' </summary>
    Private maDimensaoForm() As Integer = {100, 150, 580, 310}
    ''' <summary>
    ''' Stays True from Load until Shown finishes, so Resize does not clamp the size or resize the
    ''' grid while the saved layout is applied.
    ''' </summary>
    Private mbIniciando As Boolean = True

    'Define a tabela que será manipulada
    Public WriteOnly Property Tabela As String
        Set(value As String)
            msTabela = value
        End Set
    End Property
    'Defeine o SQL que será utilizado (se não informar a tabela será considerada a tabela do SQL) e posiciona no registro informado
    Public WriteOnly Property StrSql As String
        Set(value As String)
            msStrSql = value
        End Set
    End Property
    'Defeine as colunas chave primária
    Public WriteOnly Property oChavePrimaria As Object()
        Set(value As Object())
            oPrimaryKey = value
        End Set
    End Property
    '1.1Defeine as colunas chave primária auxiliar, para localizar o registro no BindSource.Find
    Public WriteOnly Property oChavePrimariaAuxiliar As Object()
        Set(value As Object())
            oPrmKeyAux = value
        End Set
    End Property
    'Defeine as colunas a serem ocultadas
    Public WriteOnly Property oColunasOcultar As Object()
        Set(value As Object())
            oColumnOcultar = value
        End Set
    End Property
    '2.1Altura do Formulario -> único da matriz que ficará com a medida se alterada
    Public WriteOnly Property AlturaFormulario() As Integer
        Set(value As Integer)
            maDimensaoForm(2) = value
        End Set
    End Property
    '2.2Largura do Formulario -> único da matriz que ficará com a medida se alterada
    Public WriteOnly Property LarguraFormulario() As Integer
        Set(value As Integer)
            maDimensaoForm(3) = value
        End Set
    End Property
    'Informa que esta tela manipulará somente o administrador, não permitindo alterar por outro usuário
    Public WriteOnly Property SomenteAdministrador As Boolean
        Set(value As Boolean)
            mbPermissaoSoAdm = value
        End Set
    End Property
    'Apresenta BotãoImpressora?
    Public WriteOnly Property ApresentarBotãoImpressora As Boolean
        Set(value As Boolean)
            mbBotãoImpressão = value
        End Set
    End Property

    'Defeine as colunas que será ReadOnly (não permitir alteração)
    Public WriteOnly Property oColunasReadOnly As Object()
        Set(value As Object())
            oColumnReadOnly = value
        End Set
    End Property
    'Define a Chave de Ajuda a ser apresentada
    Public WriteOnly Property ChaveAjuda As String
        Set(value As String)
            msKeyHelp = value
        End Set
    End Property

    Public WriteOnly Property NomeParametros As String()
        Set(value As String())
            maNomeParametro = value
        End Set
    End Property
    Public WriteOnly Property ValorParametros As Object()
        Set(value As Object())
            maValorParametro = value
        End Set
    End Property

    Private Sub Formulario_Load(sender As Object, e As EventArgs) Handles Me.Load
        mbIniciando = True

        Dim wsSql As String

        Call ConfigForm.LerConfigForm(Me, maDimensaoForm, True, True, False, Nothing, False)

        ' The form has no maximize box, so a maximized state read from the configuration is turned
        ' back into Normal.
        If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal

        ' The connection is opened here and closed in Finally. Save and refresh open m_Cn again on
        ' their own.
        If Conexao.AbreConexaoBancoDados(m_Cn, True, Nothing) = True Then
            Try

                If msTabela = "Produtos" Then
                    wsSql = "SELECT MascaraQuantidade FROM Parametros WHERE Id = 1"
                    ' The current mask is passed as the fallback value. The result formats
                    ' estoque, estoqueminimo and estoquemaximo.
                    mMascaraQuantidade = Oper_Dados.GetFirstColumn(m_Cn, wsSql, mMascaraQuantidade).ToString
                End If

                PreencheDataSet()

                'Atribuir aos registros, a lista de campos como Primary Key
                Oper_Dados.DefinePrimaryKey(m_DataSet.Tables(0), Me.oPrimaryKey)

                ' Grid and navigator share BindingSource1, so the navigator position and the
                ' grid's current row stay in step.
                BindingSource1.DataSource = m_DataSet.Tables(0)
                BindingNavigator1.BindingSource = BindingSource1
                DataGridView1.DataSource = BindingSource1

            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmTabelaGrade.Form_Load")
            Finally
                m_Cn.Close()
            End Try
        End If

    End Sub
    Private Sub PreencheDataSet()
        Dim cmd As New OleDb.OleDbCommand

        Using cmd

            cmd.Connection = m_Cn
            cmd.CommandType = CommandType.Text

            cmd.CommandText = msStrSql

            'Parâmetros
            'caso haja, será o comando SQL para conter o caracter (?), os nomes (NomeParametro) não são relevantes e o que está é meramente orientativo
            If maNomeParametro IsNot Nothing AndAlso maValorParametro IsNot Nothing Then
                ' OleDb parameters are matched by position to each ? in StrSql, not by name, so
                ' array order is what counts. The loop runs to the bound of maNomeParametro, so
                ' maValorParametro needs at least as many items. An entry whose name or value is
                ' Nothing is skipped, and every later value moves up one ? slot.
                For nP As Integer = 0 To UBound(maNomeParametro)
                    If maNomeParametro(nP) IsNot Nothing AndAlso maValorParametro(nP) IsNot Nothing Then
                        cmd.Parameters.AddWithValue(maNomeParametro(nP).ToString, maValorParametro(nP))
                    End If
                Next
            End If

            '3.0 alterações nas duas instruções abaixo (com relação o As DataSet)
            m_DataAdapter = New Data.OleDb.OleDbDataAdapter(cmd)
            ' Fill adds rows to m_DataSet, so a reload must clear it first or rows are duplicated.
            ' A new adapter replaces m_DataAdapter on every call.
            m_DataAdapter.Fill(m_DataSet)

        End Using
    End Sub
    Private Sub Formulario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Nivel=0 é o ADM
        If mbPermissaoSoAdm Then
            ' Level 0 is the administrator. For any other level the whole navigator toolbar is
            ' disabled.
            BindingNavigator1.Enabled = (m_Inicial.gidNivel = 0)
        End If
        ' Grid columns exist only after binding in Load, so the layout is applied here.
        ConfiguraDataGridView(msTabela)
        mbIniciando = False
        ' With mbIniciando now False, this size change raises Resize, which fits the grid to the
        ' panel.
        Me.Height += 2
    End Sub
    Private Sub Formulario_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Not mbIniciando AndAlso Me.WindowState <> FormWindowState.Minimized Then
            ' Minimum size is 620 x 260. The grid leaves 30 pixels of the panel for the navigator.
            If Me.Height < 260 Then Me.Height = 260
            If Me.Width < 620 Then Me.Width = 620
            DataGridView1.Height = Panel1.Height - 30
        End If
    End Sub
    Private Sub Formulario_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any error inside is skipped, so a failure here does not keep the form from closing.
        On Error Resume Next
        Dim wsTit As String
        Dim wsMsg As String
        Dim wbGridSuja As Boolean
        Dim wsResposta As Integer

        e.Cancel = False

        ' Commits a row still being edited so it counts in HasChanges.
        Me.BindingSource1.EndEdit()

        wbGridSuja = m_DataSet.HasChanges()

        'Verificando a tabela Computadores, não altero nada
        If msTabela = "Computadores" Then
            ' Changes to Computadores are never offered for saving on close.
            wbGridSuja = False
        End If

        If wbGridSuja Then
            wsMsg = "Houve alterações nos registros. Deseja Salva-las?"
            wsTit = "Salva Dados"
            ' Yes saves and lets the form close (a failed save keeps it open), Cancel keeps it
            ' open, and No closes without saving.
            wsResposta = MessageBox.Show(wsMsg, wsTit, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Select Case wsResposta
                Case DialogResult.Yes
                    Call BindingNavigatorSaveItem_Click(BindingNavigatorSaveItem, New EventArgs)
                    e.Cancel = m_DataSet.HasChanges
                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub
    Private Sub Formulario_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call ConfigForm.SalvaConfigForm(Me, maDimensaoForm, Nothing)
        Me.Dispose()
    End Sub
    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles MyBase.HelpRequested
        ' F1 opens the same help as the toolbar button.
        Me.BindingNavigatorHelp.PerformClick()
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click
        'Permitir colocar as chaves primárias em Read/Write para inserir novo registro
        Dim d As Object

        ' Key columns are made writable so the new row's key can be typed. oPrimaryKey must be
        ' set, because For Each over Nothing raises an error.
        For Each d In oPrimaryKey
            Me.DataGridView1.Columns(d.ToString).ReadOnly = False
        Next

        BindingSource1.AddNew()
        ' Mono's BindingSource.AddNew leaves Position where it was; .NET moves it to the new row.
        BindingSource1.Position = BindingSource1.Count - 1
        DataGridView1.Focus()

    End Sub
    Private Sub BindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorSaveItem.Click
        Dim d As Object

        Try
            ' Validate commits the current cell and EndEdit commits the row to the DataTable
            ' before SalvaDataSet checks HasChanges.
            Me.Validate()
            Me.BindingSource1.EndEdit()
            Me.DataGridView1.EndEdit()

            'Salvando dados
            SalvaDataSet(msTabela)
            For Each d In oPrimaryKey
                Me.DataGridView1.Columns(d.ToString).ReadOnly = False
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmTabelaGrade.BindingNavigatorSaveItem_Click")
        End Try
    End Sub
    Private Sub CancelaToolStripButton_Click(sender As Object, e As EventArgs) Handles BindingNavigatorCancela.Click
        Dim d As Object
        Me.BindingSource1.CancelEdit()
        Me.DataGridView1.CancelEdit()

        '1.94 incluindo permitir ediação no Cancel
        For Each d In oPrimaryKey
            Me.DataGridView1.Columns(d.ToString).ReadOnly = False
        Next
    End Sub
    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        Dim Resp As Integer

        If Me.BindingSource1.Count > 0 Then
            Resp = MessageBox.Show(My.Resources.F45_MSG_DESEJA_EXCLUIR_ESTA_LINHA, My.Resources.ALL_TIT_EXCLUSAO, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If Resp = vbYes Then
                'Verifica se é a tabela Computadores para não deletar o id 1
                If msTabela.Equals("Computadores") Then
                    ' Protected rows: Id 1 in Computadores and Id 0 in Unidade_Medidas cannot be
                    ' removed here. The row checked is the current one, as the grid is sorted.
                    If Converte.CToInt(CType(Me.BindingSource1.Current, DataRowView)("Id"), 0) = 1 Then
                        MessageBox.Show(My.Resources.F45_MSG_NAO_POSSIVEL_EXCLUIR_ID_1_TAB_COMP, My.Resources.F45_TIT_EXCLUSAO_NEGADA)
                        Exit Sub
                    End If
                End If
                'Verifica se é a tabela Unidade_Medidas para não deletar o id 0
                If msTabela.Equals("Unidade_Medidas") Then
                    If Converte.CToInt(CType(Me.BindingSource1.Current, DataRowView)("Id_Un"), 0) = 0 Then
                        MessageBox.Show(My.Resources.F45_MSG_NAO_POSSIVEL_EXCLUIR_ID_0_TAB_UNID, My.Resources.F45_TIT_EXCLUSAO_NEGADA)
                        Exit Sub
                    End If
                End If
                ' Only marks the row as deleted in the DataSet. The database changes when the data
                ' is saved.
                Me.BindingSource1.RemoveCurrent()
            End If
        End If
    End Sub
    Private Sub RefrescaToolStripButton_Click(sender As Object, e As EventArgs) Handles BindingNavigatorRefresca.Click
        Try
            m_Cn.Open()
            ' Pending edits are discarded without asking, and the rows are reloaded from the
            ' database.
            m_DataSet.AcceptChanges()
            m_DataSet.Clear()
            Call PreencheDataSet()
            DataGridView1.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            m_Cn.Close()
        End Try
    End Sub
    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles BindingNavigatorHelp.Click
        ' Opens the help file's keyword index at msKeyHelp.
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, msKeyHelp)
    End Sub
    Private Sub SairToolStripButton_Click(sender As Object, e As EventArgs) Handles BindingNavigatorSair.Click
        Me.Close()
    End Sub
    Private Sub SalvaDataSet(Tabela As String)
        Dim desIncluidos As DataSet
        If m_DataSet.HasChanges Then
            Try
                m_Cn.Open()

                If msTabela = "Produtos" Then
                    desIncluidos = New DataSet
                    ' For Produtos only modified rows are sent. The Unidade column, read-only in
                    ' the grid, is dropped from that copy before saving. AcceptChanges then marks
                    ' every row in m_DataSet as unchanged.
                    desIncluidos = m_DataSet.GetChanges(DataRowState.Modified)
                    desIncluidos.Tables(0).Columns.Remove("Unidade")

                    SalvaDados.SalvaDataSet(m_Cn, desIncluidos, Tabela, Nothing, Me.oPrimaryKey, Me.oPrmKeyAux)
                    m_DataSet.AcceptChanges()
                Else
                    ' Other tables send the whole DataSet, with the primary and auxiliary keys, to
                    ' the shared save routine.
                    SalvaDados.SalvaDataSet(m_Cn, m_DataSet, Tabela, Nothing, Me.oPrimaryKey, Me.oPrmKeyAux)
                End If

                DataGridView1.Refresh()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmTabelaGrade.SalvaDataSet: " & Tabela)
            Finally
                m_Cn.Close()
            End Try
            ' An added row keeps pkAux empty, so its later edit or delete matched no record: reread.
            ' A failed save keeps its edits pending instead.
            If Not m_DataSet.HasChanges Then BindingNavigatorRefresca.PerformClick()
        End If
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' Handling this event replaces the grid's default data error dialog.
        Dim ex As Exception = e.Exception
        MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub DataGridView1_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles DataGridView1.UserDeletingRow
        ' Grid deletion keys are cancelled, so rows are removed only through the navigator button
        ' and its confirmation.
        e.Cancel = True
    End Sub

    Private Sub ConfiguraDataGridView(Tabela As String)
        ' A column name missing from the result is skipped instead of stopping the layout. Each
        ' table's names here must match the columns returned by StrSql.
        On Error Resume Next
        With Me.DataGridView1
            ' Mono finds grid columns by name only in the exact case: the names are written as the SELECTs give them.
            Select Case Tabela

                Case "Unidade_Medidas"
                    .Columns("Id_Un").Width = 65
                    .Columns("Id_Un").HeaderText = "id un."
                    .Columns("Unidade").Width = 70
                    .Columns("Unidade").HeaderText = My.Resources.F46_TIT_UNIDADE.ToLower
                    .Columns("Descricao").Width = 370
                    .Columns("Descricao").HeaderText = My.Resources.ALL_TIT_DESCRICAO.ToLower

                Case "Computadores"
                    .Columns("Id").Width = 75
                    .Columns("Descricao").Width = 430
                    .Columns("Descricao").HeaderText = My.Resources.ALL_TIT_DESCRICAO.ToLower

                Case "Produtos"
                    .Columns("Id_Produto").Width = 80
                    .Columns("Id_Produto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("Id_Produto").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("Id_Produto").ReadOnly = True
                    .Columns("Id_Produto").HeaderText = My.Resources.ALL_TIT_CODIGO
                    .Columns("Nome").Width = 330
                    .Columns("Nome").HeaderText = My.Resources.ALL_TIT_NOME
                    .Columns("Unidade").Width = 60
                    .Columns("Unidade").ReadOnly = True
                    .Columns("Unidade").HeaderText = My.Resources.F46_TIT_UNIDADE
                    .Columns("Estoque").Width = 90
                    .Columns("Estoque").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("Estoque").DefaultCellStyle.Format = mMascaraQuantidade
                    .Columns("Estoque").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("Estoque").HeaderText = My.Resources.F46_TIT_ESTOQUE
                    .Columns("PrecoCusto").Width = 100
                    .Columns("PrecoCusto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("PrecoCusto").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("PrecoCusto").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("PrecoCusto").HeaderText = My.Resources.F28_TIT_PRECO_CUSTO
                    .Columns("EstoqueMinimo").Width = 90
                    .Columns("EstoqueMinimo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("EstoqueMinimo").DefaultCellStyle.Format = mMascaraQuantidade
                    .Columns("EstoqueMinimo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("EstoqueMinimo").HeaderText = My.Resources.F46_TIT_ESTOQUE_MINIMO
                    .Columns("EstoqueMaximo").Width = 90
                    .Columns("EstoqueMaximo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("EstoqueMaximo").DefaultCellStyle.Format = mMascaraQuantidade
                    .Columns("EstoqueMaximo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("EstoqueMaximo").HeaderText = My.Resources.F46_TIT_ESTOQUE_MAXIMO
            End Select

            'Tratamento das colunas

            Dim wvColuna1 As Object
            Dim wvColuna2 As Object
            Dim wvColuna3 As Object

            'Retira colunas da tela, baseada na lista de campos das chaves primárias auxiliares
            If Not Me.oPrmKeyAux Is Nothing Then
                For Each wvColuna1 In Me.oPrmKeyAux
                    If TypeOf (wvColuna1) Is Integer Then
                        .Columns(CInt(wvColuna1)).Visible = False
                    Else
                        .Columns(wvColuna1.ToString).Visible = False
                    End If
                Next
            Else
                'Bloqueia as colunas da Chave Primária, baseada na lista de campos das chaves primárias
                If Not Me.oPrimaryKey Is Nothing Then
                    For Each wvColuna1 In Me.oPrimaryKey
                        If TypeOf (wvColuna1) Is Integer Then
                            .Columns(CInt(wvColuna1)).ReadOnly = True
                        Else
                            .Columns(wvColuna1.ToString).ReadOnly = True
                        End If
                    Next
                End If
            End If

            'Oculta colunas, baseada na lista de nomes de campos
            If Not Me.oColumnOcultar Is Nothing Then
                For Each wvColuna2 In Me.oColumnOcultar
                    If TypeOf (wvColuna2) Is Integer Then
                        .Columns(CInt(wvColuna2)).Visible = False
                    Else
                        .Columns(wvColuna2.ToString).Visible = False
                    End If

                Next
            End If
            'Colocando coluna como somente leitura, baseado na lista de nome de colunas
            If Not Me.oColumnReadOnly Is Nothing Then
                For Each wvColuna3 In Me.oColumnReadOnly
                    If TypeOf (wvColuna3) Is Integer Then
                        .Columns(CInt(wvColuna3)).ReadOnly = True
                    Else
                        .Columns(wvColuna3.ToString).ReadOnly = True
                    End If
                Next
            End If

        End With
        'Verifica se pode ou não imprimir 
        BindingNavigatorPrint.Visible = mbBotãoImpressão

    End Sub
End Class
