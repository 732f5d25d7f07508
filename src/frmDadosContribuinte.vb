' Shows and edits the single Contribuinte row with Id = 1 through BindingSource1, which is bound
' to m_DataSet. Load opens the connection, fills the DataSet in GeraDataSetContribuinte, binds
' every field in AssociarDataBinding, then closes the connection. Saving runs Save click, then
' Validate and EndEdit, then SalvaDataSet, which builds the insert, update and delete commands
' from GeraStrSql and AdicionarParametros and writes the changed rows through m_DataAdapter.
' m_DataSet and m_DataAdapter are shared by load and save, so a save needs a load to have created
' the adapter first. FormClosing asks about unsaved edits and can call the save path itself.
Imports System.ComponentModel


Public Class frmDadosContribuinte

    ''' <summary>
    ''' Set by AbreConexaoBancoDados during Load, closed at the end of Load, and disposed in
    ''' FormClosed; the save commands are built on it after it has been closed.
    ''' </summary>
    Private oCnOleDB As OleDb.OleDbConnection
    ''' <summary>
    ''' Created with the SELECT in GeraDataSetContribuinte; SalvaDataSet later attaches its insert,
    ''' update and delete commands to this same adapter.
    ''' </summary>
    Private m_DataAdapter As OleDb.OleDbDataAdapter
    Private m_DataSet As DataSet = New DataSet
    ''' <summary>
    ''' True from AddNew until the position changes or the edit is cancelled; Nome_Validating reads
    ''' it so it does not cancel a row that has just been added.
    ''' </summary>
    Private mbAddNewItem As Boolean = False
    Private maDimensaoForm() As Integer = {50, 50, 343, 664}


#Region "Methods"

    Private Sub Formulario_Load(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles MyBase.Load

        Dim k As Integer

        Icon = My.Resources.Contribuinte_ico
        ' Restores the saved placement, but a maximized state is turned back to Normal right
        ' after.
        LerConfigForm(Me, maDimensaoForm)

        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        Try
            If AbreConexaoBancoDados(oCnOleDB) Then
                Try
                    GeraDataSetContribuinte()
                    'Section 5: Behind the form initialization details: populate the data 
                    '           set and bind controls to data
                    BindingSource1.DataSource = m_DataSet.Tables(0)
                    BindingNavigator1.BindingSource = BindingSource1
                    AssociarDataBinding()

                    ' Selects each tab from last to first, so the form ends on the first tab and
                    ' every page has been shown once, which creates its controls so their bindings
                    ' load.
                    For k = TabControl1.TabCount - 1 To 0 Step -1
                        TabControl1.SelectedIndex = k
                    Next
                Catch exc As Exception
                    MessageBox.Show(exc.Message)
                End Try
            End If
        Catch exc As Exception
            MessageBox.Show(exc.Message, "frmDadosContribuinte.Load")
        Finally
            ' The rows are already copied into m_DataSet, so the form works disconnected until a
            ' save.
            oCnOleDB.Close()
        End Try

        ToolTip1.IsBalloon = False
        Codigo.ReadOnly = True

        ' The CNPJ and CPF checks on Leave and the masks are used only for Portuguese; other
        ' languages get empty masks, so those boxes take free text. The handlers are attached
        ' once, on each load.
        If m_Inicial.gs_language.Equals("pt") OrElse m_Inicial.gs_language.Equals("pt-BR") Then
            AddHandler CNPJ.Leave, AddressOf CNPJ_Leave
            AddHandler CPF.Leave, AddressOf CPF_Leave

            ' With ExcludePromptAndLiterals, Text returns only the typed digits: 14 for CNPJ, 11
            ' for CPF and up to 8 for CEP, which match the parameter sizes in AdicionarParametros.
            CNPJ.Mask = "00,000,000/0000-00"
            CPF.Mask = "000,000,000-00"
            ' In CEP the 9 positions are optional, so a code with fewer than 8 digits is still
            ' accepted.
            CEP.Mask = "00000-999"
        Else
            CNPJ.Mask = ""
            CPF.Mask = ""
            CEP.Mask = ""
        End If
        ' Mono clears the text and resets TextMaskFormat whenever Mask is set: format and bound value are put back.
        For Each m As MaskedTextBox In {CNPJ, CPF, CEP} : m.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals : If m.DataBindings.Count > 0 Then m.DataBindings(0).ReadValue()
        Next


    End Sub

    Private Sub Formulario_FormClosing(ByVal sender As System.Object, _
                                             ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                             Handles MyBase.FormClosing

        On Error Resume Next

        e.Cancel = False

        ' EndEdit pushes pending control edits into the row first, so HasChanges sees them. Yes
        ' saves and lets the form close (a failed save keeps it open), No closes without saving,
        ' and Cancel keeps the form open.
        BindingSource1.EndEdit()
        If (m_DataSet.HasChanges) Then
            Select Case MessageBox.Show(My.Resources.ALL_MSG_DESEJA_SALVAR, _
                                        My.Resources.ALL_TIT_SALVA_ALTERACAO, _
                                        MessageBoxButtons.YesNoCancel, _
                                        MessageBoxIcon.Question, _
                                        MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    BindingNavigatorSaveItem_Click(BindingNavigatorSaveItem, New System.EventArgs)
                    ' SalvaDataSet calls AcceptChanges only when the write succeeds, so HasChanges
                    ' stays True after a failure.
                    e.Cancel = m_DataSet.HasChanges
                    Exit Sub
                Case Windows.Forms.DialogResult.No
                Case Else
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As System.Object, _
                                      ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                      Handles MyBase.FormClosed

        On Error Resume Next
        ' On Error Resume Next lets the connection still be disposed if saving the placement
        ' fails.
        SalvaConfigForm(Me, maDimensaoForm)

        oCnOleDB.Dispose()
        MyBase.Dispose()

    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        ' F1 gives the same help topic as the toolbar Help button.
        Me.BindingNavigatorHelp.PerformClick()
    End Sub

    Private Sub GeraDataSetContribuinte()
        'Section 4: Read the data into a data set using a data adapter
        Dim sSQL As String

        Try
            ' Empties the tables so that running Fill again does not add the row a second time.
            m_DataSet.Clear()

            ' The filter means the table holds either no rows or the single row with Id = 1.
            sSQL = "SELECT Id, Nome, Fantasia, CNPJ, CPF, I_Est, I_Mun, Endereco, Numero, Complemento, Bairro, Municipio, UF, CEP, Telefone, Celular, Email FROM Contribuinte WHERE Id = 1"

            m_DataAdapter = New OleDb.OleDbDataAdapter(sSQL, oCnOleDB)
            m_DataAdapter.Fill(m_DataSet)
            ' All filled rows are marked unchanged, so HasChanges afterwards reports only the
            ' user's edits.
            m_DataSet.AcceptChanges()

        Catch exc As Exception
            MessageBox.Show(exc.Message, "frmDadosContribuinte.GeraDataSetContribuinte")
        End Try

    End Sub

    Private Sub AssociarDataBinding()

        'Section 5: Behind the form initialization details: populate the data 
        '           set and bind controls to data
        'Bind data to controls
        Try
            ' Each binding names a column from the SELECT above; formatting is turned on so DBNull
            ' values show as empty text.
            Codigo.DataBindings.Add(New Binding("Text", BindingSource1, "Id", True))
            Nome.DataBindings.Add(New Binding("Text", BindingSource1, "Nome", True))
            Fantasia.DataBindings.Add(New Binding("Text", BindingSource1, "Fantasia", True))
            CNPJ.DataBindings.Add(New Binding("Text", BindingSource1, "CNPJ", True))
            CPF.DataBindings.Add(New Binding("Text", BindingSource1, "CPF", True))
            I_Est.DataBindings.Add(New Binding("Text", BindingSource1, "I_Est", True))
            I_Mun.DataBindings.Add(New Binding("Text", BindingSource1, "I_Mun", True))
            Endereço.DataBindings.Add(New Binding("Text", BindingSource1, "Endereco", True))
            Numero.DataBindings.Add(New Binding("Text", BindingSource1, "Numero", True))
            Complemento.DataBindings.Add(New Binding("Text", BindingSource1, "Complemento", True))
            Bairro.DataBindings.Add(New Binding("Text", BindingSource1, "Bairro", True))
            Municipio.DataBindings.Add(New Binding("Text", BindingSource1, "Municipio", True))
            UF.DataBindings.Add(New Binding("Text", BindingSource1, "UF", True))
            CEP.DataBindings.Add(New Binding("Text", BindingSource1, "CEP", True))
            Telefone.DataBindings.Add(New Binding("Text", BindingSource1, "Telefone", True))
            Celular.DataBindings.Add(New Binding("Text", BindingSource1, "Celular", True))
            EMail.DataBindings.Add(New Binding("Text", BindingSource1, "EMail", True))
        Catch exc As Exception
            MessageBox.Show(exc.Message, "frmDadosContribuinte.AssociarDataBinding")
        End Try
    End Sub

    Private Sub SalvaDataSet()

        'Write implicitly opens and closes connection
        Dim lDadosAlterados As Boolean = False

        If m_DataSet.HasChanges Then
            Dim oDsDadosAlterados As DataSet
            Try
                Dim cmdOleDB As OleDb.OleDbCommand = oCnOleDB.CreateCommand
                cmdOleDB.CommandType = CommandType.Text

                ' Added, modified and deleted rows are written, each with its statement from
                ' GeraStrSql. The AcceptChanges below then marks every row unchanged.
                If m_DataSet.HasChanges Then
                    oDsDadosAlterados = New DataSet
                    ' GetChanges copies only the added, modified and deleted rows; Update then
                    ' sends each one to the insert, update or delete command that matches its row
                    ' state.
                    oDsDadosAlterados = m_DataSet.GetChanges()
                    cmdOleDB.CommandText = GeraStrSql(1)
                    AdicionarParametros(cmdOleDB)
                    m_DataAdapter.UpdateCommand = cmdOleDB
                    m_DataAdapter.InsertCommand = New OleDb.OleDbCommand(GeraStrSql(0), oCnOleDB)
                    AdicionarParametros(m_DataAdapter.InsertCommand)
                    m_DataAdapter.DeleteCommand = New OleDb.OleDbCommand(GeraStrSql(2), oCnOleDB)
                    AdicionarParametros(m_DataAdapter.DeleteCommand)
                    m_DataAdapter.Update(oDsDadosAlterados)
                    oDsDadosAlterados.Dispose()
                    ' Set only after Update returned without throwing, so the parent is refreshed
                    ' only after a write succeeded.
                    lDadosAlterados = True
                End If

                ' Update accepts the rows of the copy, not those of m_DataSet, so the original
                ' rows are accepted here to clear HasChanges.
                m_DataSet.AcceptChanges()
                cmdOleDB.Dispose()

            Catch exc As Exception
                ' The edits stay pending, so FormClosing still asks about them.
                MessageBox.Show(exc.Message, "frmDadosContribuinte.SalvaDataSet")
            Finally
                If lDadosAlterados Then
                    ' Runs in Finally, so the parent rereads the data even if a later step throws.
                    MDIParent1.LerDadosContribuinte()
                End If
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Tipo 0 gives the INSERT, 1 the UPDATE and 2 the DELETE; any other value returns an empty
    ''' string.
    ''' </summary>
    Private Function GeraStrSql(ByVal Tipo As Integer) As String
        Dim cSql As String = ""

        Select Case Tipo
            Case 0
                cSql = "INSERT INTO Contribuinte (id, nome, fantasia, cnpj, cpf, i_est, i_mun, endereco, " & _
                       "numero, complemento, municipio, uf, bairro, cep, telefone, celular, " & _
                       "email) " & _
                "VALUES (@id, @nome, @fantasia, @cnpj, @cpf, @i_est, @i_mun, @endereco, @numero, " & _
                        "@complemento, @municipio, @uf, @bairro, @cep, @telefone, @celular, @email)"

            Case 1
                cSql = "UPDATE Contribuinte " & _
                          "SET id=@id, nome=@nome, fantasia=@fantasia, cnpj=@cnpj, cpf=@cpf, " & _
                              "i_est=@i_est, i_mun=@i_mun, endereco=@endereco, numero=@numero, " & _
                              "complemento=@complemento, municipio=@municipio, uf=@uf, " & _
                              "bairro=@bairro, cep=@cep, telefone=@telefone, celular=@celular, " & _
                              "email=@email " & _
                        "WHERE id=@id"
            Case 2
                cSql = "DELETE FROM Contribuinte WHERE id=@id"
        End Select
        Return cSql
    End Function

    ''' <summary>
    ''' OleDb binds parameters by position, not by name, so this order must follow the placeholders
    ''' in GeraStrSql: the 17 column values, with municipio, uf and bairro in the same order as in
    ''' the statements. The same 18 parameters are added to each of the three commands.
    ''' </summary>
    Private Sub AdicionarParametros(ByRef cmd As OleDb.OleDbCommand)


        CriarParametro(cmd, "id", DbType.Int32, 4, 1, Nothing)
        CriarParametro(cmd, "nome", DbType.String, 100, Nothing, Nothing)
        CriarParametro(cmd, "fantasia", DbType.String, 60, Nothing, Nothing)
        CriarParametro(cmd, "cnpj", DbType.String, 14, Nothing, Nothing)
        CriarParametro(cmd, "cpf", DbType.String, 11, Nothing, Nothing)
        CriarParametro(cmd, "i_est", DbType.String, 14, Nothing, Nothing)
        CriarParametro(cmd, "i_mun", DbType.String, 15, Nothing, Nothing)
        CriarParametro(cmd, "endereco", DbType.String, 100, Nothing, Nothing)
        CriarParametro(cmd, "numero", DbType.String, 10, Nothing, Nothing)
        CriarParametro(cmd, "complemento", DbType.String, 30, Nothing, Nothing)
        CriarParametro(cmd, "municipio", DbType.String, 40, Nothing, Nothing)
        CriarParametro(cmd, "uf", DbType.String, 2, Nothing, Nothing)
        CriarParametro(cmd, "bairro", DbType.String, 40, Nothing, Nothing)
        CriarParametro(cmd, "cep", DbType.String, 8, Nothing, Nothing)
        CriarParametro(cmd, "telefone", DbType.String, 15, Nothing, Nothing)
        CriarParametro(cmd, "celular", DbType.String, 15, Nothing, Nothing)
        CriarParametro(cmd, "email", DbType.String, 50, Nothing, Nothing)
        ' The UPDATE's WHERE id=@id is the last placeholder.
        CriarParametro(cmd, "id", DbType.Int32, 4, 1, Nothing)

    End Sub

    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles I_Est.KeyDown, EMail.KeyDown, Celular.KeyDown, Municipio.KeyDown, Telefone.KeyDown, CNPJ.KeyDown, Endereço.KeyDown, I_Mun.KeyDown, Complemento.KeyDown, Bairro.KeyDown, Nome.KeyDown, Numero.KeyDown, Codigo.KeyDown

        ' Enter moves focus to the next control as Tab does, but only for the boxes listed in
        ' Handles; CPF, CEP and UF are not among them.
        If e.KeyValue = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codigo.KeyPress
        SoNumero(e.KeyChar)
    End Sub

    Private Sub Nome_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Nome.Validating
        On Error Resume Next
        e.Cancel = False
        ' Length is compared with Nothing, which is 0 for an Integer, so a name that is empty or
        ' only spaces (for example "   ") is rejected.
        If CType(sender, TextBox).Text.Trim.Length = Nothing Then
            MessageBox.Show(My.Resources.F23_MSG_NOME_CONTR_BRANCO, My.Resources.ALL_TIT_NOME, MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
            ' On an existing row, CancelEdit puts back the stored values. On a new row it is
            ' skipped, because cancelling there would throw away the row just added.
            If Not mbAddNewItem Then
                BindingSource1.CancelEdit()
            End If

        End If
    End Sub

    Private Sub BindingSource1_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingSource1.PositionChanged
        On Error Resume Next
        ' Any move to another row ends the new-row state, so a later empty name cancels the edit
        ' again.
        mbAddNewItem = False

    End Sub

    Private Sub CNPJ_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Dim voCNPJ_Val As New Valida_CNPJ_CPF

        ' An empty box passes the check. ComMascara is False because the box hands over digits
        ' without separators.
        voCNPJ_Val.PermiteBranco = True
        voCNPJ_Val.ComMascara = False
        voCNPJ_Val.CNPJ = CType(sender, MaskedTextBox).Text
        If Not voCNPJ_Val.CNPJValido Then
            MessageBox.Show("CNPJ Inválido!", "CNPJ")
        End If
    End Sub

    Private Sub CPF_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Dim voCPF_Val As New Valida_CNPJ_CPF

        voCPF_Val.PermiteBranco = True
        voCPF_Val.ComMascara = False
        voCPF_Val.CPF = CType(sender, MaskedTextBox).Text

        If Not voCPF_Val.CPFValido Then
            MessageBox.Show("CPF Inválido!", "CPF")
        End If
    End Sub


#End Region

#Region "BindingNavigatorButtonsMethods"

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click

        Try
            Me.TabControl1.SelectedIndex = 0
            Me.BindingSource1.AddNew()
            ' Mono's BindingSource.AddNew leaves Position where it was; .NET moves it to the new row.
            Me.BindingSource1.Position = Me.BindingSource1.Count - 1
            ' Marks the row as new until the position changes or the edit is cancelled.
            mbAddNewItem = True
            Me.Codigo.ReadOnly = False
            ' The Id is fixed at 1 because the load query reads only Id = 1.
            Me.Codigo.Text = "1"
            Me.Codigo.Focus()

        Catch exc As Exception
            MessageBox.Show(exc.Message, "frmDadosContribuinte.BindingNaviatorAddNewItem_Click")
        End Try
    End Sub

    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click
        Try
            ' Validate raises Validating on the focused control, so an empty Nome is caught before
            ' the row is committed and saved.
            Validate()
            Oper_Diversas.GravaVinculos(BindingSource1)
            ' Pushes the pending row edit into the DataRow so SalvaDataSet sees it as a change.
            Me.BindingSource1.EndEdit()
            SalvaDataSet()
            Me.Codigo.ReadOnly = True

        Catch exc As Exception
            MessageBox.Show(exc.Message, "frmDadosContribuinte.BindingNavigatorSaveItem_Click")
        End Try
    End Sub

    Private Sub CancelaToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorCancela.Click

        'Editar-Dados-Cancela edição 

        mbAddNewItem = False
        ' On a newly added row, CancelEdit removes that row again.
        Me.BindingSource1.CancelEdit()
        Me.Codigo.ReadOnly = True

    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        On Error Resume Next
        If Me.BindingSource1.Count > 0 Then
            Dim lcDescricao As String
            ' Position is used as a direct index into Rows, which lines up while the BindingSource
            ' is neither sorted nor filtered.
            lcDescricao = Me.m_DataSet.Tables(0).Rows(Me.BindingSource1.Position).Item("Nome").ToString
            If m_Inicial.MensagemExclusao(lcDescricao) = Windows.Forms.DialogResult.Yes Then
                ' RemoveCurrent only marks the row as deleted; the DELETE is run on the next save,
                ' or when FormClosing's Yes answer saves.
                Me.BindingSource1.RemoveCurrent()
            End If
        End If
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Dados_do_Contribuinte)
    End Sub


    Private Sub SairToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
        ' Close raises FormClosing, which asks about any unsaved changes before the form closes.
        Me.Close()

    End Sub

#End Region

End Class
