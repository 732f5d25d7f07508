' Lets the user edit the backup schedule held in one row of the Parametros table, chosen by this
' computer's id: whether the backup is scheduled, an eight-character day mask, the start and end
' times and the target folder. Load fills a DataSet through a parameterized SELECT and binds the
' controls through BindingSource1, then closes the connection. Shown unpacks the day mask, which
' rides in the folder box's Tag, into eight check boxes. Saving packs them back through
' ConverteDados, commits the edit and reopens the connection in SalvaDataSet to send only modified
' rows.
Imports System.ComponentModel
Imports System.Data.OleDb

Public Class frmAgendaBackup

    Private Const kNomeTabela As String = "Parametros"
    ''' <summary>
    ''' Id is both the table's primary key and the key field handed to ComandBuilder when saving.
    ''' </summary>
    Private Const kCampoPrmKey As String = "Id"

    Private m_DataSet As New DataSet
    ''' <summary>
    ''' Opened by AbreConexaoBancoDados in Load and closed straight after the fill; SalvaDataSet
    ''' reopens it for each save.
    ''' </summary>
    Private m_Cn As OleDbConnection
    ''' <summary>
    ''' Built once in Load from the SELECT command and reused by SalvaDataSet with a freshly built
    ''' UpdateCommand.
    ''' </summary>
    Private m_DataAdapter As OleDbDataAdapter

    Private Sub Formulario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
        CentraFormulario(Me, My.Forms.MDIParent1)
        Me.Icon = My.Resources.Backup_ico
        Me.AgendarCopia_CheckBox.Checked = True
        Me.AgendarCopia_CheckBox.Checked = False    'Força troca de estado para o teste que ativa CheckBox 'Quaisquer dias do mês'
        ' If the connection cannot be opened, nothing is filled or bound and the form opens empty.
        If AbreConexaoBancoDados(m_Cn, True, Nothing) Then
            Try
                Dim lsSql As String
                lsSql = String.Format("SELECT Id, BackupAgendado, AgendaBackup, HoraIniBackup, HoraFimBackup, PastaBackup FROM {0} WHERE Id = @Id", kNomeTabela)
                Using lcmdSelect As New OleDbCommand
                    lcmdSelect.Connection = m_Cn
                    lcmdSelect.CommandType = CommandType.Text
                    lcmdSelect.CommandText = lsSql
                    ' OleDb matches parameters by position, not by name, so this must stay the
                    ' only parameter, in step with the single placeholder in the SQL.
                    lcmdSelect.Parameters.AddWithValue("@Id", m_Inicial.gidComputador)    'Id do computador
                    m_DataAdapter = New OleDbDataAdapter(lcmdSelect)
                    m_DataAdapter.Fill(m_DataSet)
                End Using
                With m_DataSet.Tables(0)
                    .PrimaryKey = New DataColumn() {.Columns(kCampoPrmKey)}
                    Me.BindingSource1.DataSource = m_DataSet.Tables(0)
                    AssociarDataBinging()
                End With
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                ' Runs on success and on error alike, so no connection stays open while the form
                ' is idle.
                m_Cn.Close()
            End Try
        End If
    End Sub

    Private Sub Formulario_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Me.SalvarBackupEm.Text.Trim.Length = 0 Then
            'Sugere diretorio para cópia de backup, será vazio apenas na primeira execução
            Me.SalvarBackupEm.Text() = AddPath(m_Inicial.gsPastaBancoDados, "\Backup")
        End If

        'Carga dos CheckBox dos dias da semana para backup agendado
        Dim lsAgenda As String = Me.SalvarBackupEm.Tag.ToString
        ' Pads a short mask with zeros on the right, e.g. "101" becomes "10100000"; an empty mask
        ' becomes all zeros.
        If lsAgenda.Trim.Length < 8 Then
            lsAgenda = lsAgenda & New String("0"c, 8 - lsAgenda.Trim.Length)
        End If
        Me.TodosDias_CheckBox.Checked = CBool(lsAgenda.Substring(0, 1))
        Me.Segunda_CheckBox.Checked = CBool(lsAgenda.Substring(1, 1))
        Me.Terça_CheckBox.Checked = CBool(lsAgenda.Substring(2, 1))
        Me.Quarta_CheckBox.Checked = CBool(lsAgenda.Substring(3, 1))
        Me.Quinta_CheckBox.Checked = CBool(lsAgenda.Substring(4, 1))
        Me.Sexta_CheckBox.Checked = CBool(lsAgenda.Substring(5, 1))
        Me.Sabado_CheckBox.Checked = CBool(lsAgenda.Substring(6, 1))
        Me.Domingo_CheckBox.Checked = CBool(lsAgenda.Substring(7, 1))
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Agendamento_Backup)
    End Sub

    ''' <summary>
    ''' Must run only once per form: binding the same property a second time makes DataBindings.Add
    ''' throw. Tag is never edited by the user, so its value reaches the row only when ConverteDados
    ''' writes it.
    ''' </summary>
    Private Sub AssociarDataBinging()
        Me.AgendarCopia_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BindingSource1, "BackupAgendado", True))
        Me.HoraIni.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "HoraIniBackup", True))
        Me.HoraFim.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "HoraFimBackup", True))
        Me.SalvarBackupEm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, "PastaBackup", True))
        Me.SalvarBackupEm.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.BindingSource1, "AgendaBackup", True))
    End Sub

    Private Sub SalvaDataSet()
        If m_DataSet.HasChanges Then
            Try
                m_Cn.Open()
                ' Only modified rows are sent; GetChanges returns a copy, so m_DataSet keeps its
                ' row states until AcceptChanges below.
                If m_DataSet.HasChanges(DataRowState.Modified) Then
                    Dim objAlter As DataSet = New DataSet
                    objAlter = m_DataSet.GetChanges(DataRowState.Modified)
                    Dim arrCampos() As Object = {kCampoPrmKey}
                    Me.m_DataAdapter.UpdateCommand = ComandBuilder(m_Cn, objAlter.Tables(0), kNomeTabela, 1, arrCampos, arrCampos)
                    m_DataAdapter.Update(objAlter)
                    objAlter.Dispose()
                End If
                ' Skipped when Update throws, so the changes stay pending and Ok_Button_Click
                ' keeps the form open.
                m_DataSet.AcceptChanges()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "frmAgendaBackup.SalvaDataSet")
            Finally
                m_Cn.Close()
            End Try
        End If
    End Sub

    Private Sub Ok_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Button.Click
        Me.SalvaDados()
        ' Closes only when nothing is left pending, meaning the save went through or there was
        ' nothing to save.
        If Not m_DataSet.HasChanges Then Me.Close()
    End Sub

    Private Sub AplicarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AplicarButton.Click
        Me.SalvaDados()
    End Sub

    ''' <summary>
    ''' Validate checks the focused control, such as a time box, before EndEdit commits the row; any
    ''' error in the chain is shown and the save is abandoned.
    ''' </summary>
    Private Sub SalvaDados()
        Try
            Me.ConverteDados()
            Me.Validate()
            Me.BindingSource1.EndEdit()
            Me.SalvaDataSet()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        ' Drops only edits not yet committed; anything already saved through Aplicar stays in the
        ' database.
        Me.BindingSource1.CancelEdit()
        Me.Close()
    End Sub

    Private Sub ConverteDados()
        Dim lsAgendaBackup As String
        ' CInt(True) is -1 in VB, so Abs gives 1; False gives 0. With only Monday and Friday
        ' checked the mask is "01000100".
        lsAgendaBackup = Math.Abs(CInt(Me.TodosDias_CheckBox.Checked)).ToString
        lsAgendaBackup &= Math.Abs(CInt(Me.Segunda_CheckBox.Checked)).ToString
        lsAgendaBackup &= Math.Abs(CInt(Me.Terça_CheckBox.Checked)).ToString
        lsAgendaBackup &= Math.Abs(CInt(Me.Quarta_CheckBox.Checked)).ToString
        lsAgendaBackup &= Math.Abs(CInt(Me.Quinta_CheckBox.Checked)).ToString
        lsAgendaBackup &= Math.Abs(CInt(Me.Sexta_CheckBox.Checked)).ToString
        lsAgendaBackup &= Math.Abs(CInt(Me.Sabado_CheckBox.Checked)).ToString
        lsAgendaBackup &= Math.Abs(CInt(Me.Domingo_CheckBox.Checked)).ToString
        ' Tag is bound to AgendaBackup. The text box has already validated when the button took the
        ' focus, so the new Tag is written into the row here, before EndEdit.
        Me.SalvarBackupEm.Tag = lsAgendaBackup
        Me.SalvarBackupEm.DataBindings("Tag").WriteValue()
    End Sub 'ConverteDados

    Private Sub AgendarCopia_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgendarCopia_CheckBox.CheckedChanged
        If Me.AgendarCopia_CheckBox.Checked Then
            Me.TodosDias_CheckBox.Enabled = True
        Else
            Me.TodosDias_CheckBox.Checked = False
            Me.TodosDias_CheckBox.Enabled = False
        End If
        ' Scheduling off passes (False, False): every weekday box is cleared and locked.
        ' Scheduling on keeps the current all-days state and leaves the weekdays editable.
        CheckDiasSemana(Me.TodosDias_CheckBox.Checked, Me.TodosDias_CheckBox.Enabled)
    End Sub 'AgendarCopia_CheckBox_CheckedChanged

    Private Sub TodosDias_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TodosDias_CheckBox.CheckedChanged
        With Me.TodosDias_CheckBox
            If .Checked Then
                ' All days checked marks every weekday and locks it; unchecked clears them and
                ' lets each be chosen.
                CheckDiasSemana(.Checked, False)
            Else
                CheckDiasSemana(.Checked, True)
            End If
        End With
    End Sub 'TodosDias_CheckBox_CheckedChanged

    Private Sub CheckDiasSemana(ByVal bChecked As Boolean, ByVal bEnabled As Boolean)
        'Checa ou deschecha todos os CheckBox dos dias da semana
        For Each lobjControl As Object In Me.GroupBox3.Controls
            ' Only check boxes whose Tag converts to a positive number are touched. A Tag of
            ' Nothing converts to 0 and is skipped; a non-numeric Tag makes CInt throw.
            If TypeOf lobjControl Is CheckBox AndAlso CInt(CType(lobjControl, CheckBox).Tag) > 0 Then
                CType(lobjControl, CheckBox).Checked = bChecked
                CType(lobjControl, CheckBox).Enabled = bEnabled
            End If
        Next lobjControl
    End Sub

    Private Sub Hora_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles HoraIni.Validating, HoraFim.Validating
        'Se não válida hora desmarca edição e cancela
        Try
            ' The parsed value is discarded; the conversion itself is the check, and any text
            ' CDate rejects lands in the Catch.
            Dim ldtHora As Date = CDate(CType(sender, MaskedTextBox).Text)
        Catch ex As Exception
            MessageBox.Show(My.Resources.ALL_MSG_HORA_INCORRETA, My.Resources.ALL_TIT_HORA)
            e.Cancel = True
            ' Cancel keeps the focus in the box, while CancelEdit discards every uncommitted field
            ' of the current row, not just this time.
            Me.BindingSource1.CancelEdit()
            CType(sender, MaskedTextBox).Focus()
        End Try
    End Sub

    Private Sub SelecDiretorio_Click(ByVal sender As System.Object, ByVal eventArgs As EventArgs) Handles SelecionaPasta.Click
        'Browser para escolher caminho e nome de arquivo
        On Error Resume Next
        With New System.Windows.Forms.FolderBrowserDialog
            .Description = My.Resources.F03_DESCR_SELEC_PASTA
            .ShowNewFolderButton = True
            If .ShowDialog() = DialogResult.OK Then
                ' Only the control's text changes here; the PastaBackup binding writes it to the
                ' row when the box validates or on save.
                Me.SalvarBackupEm.Text = .SelectedPath
            End If
        End With
    End Sub
End Class
