' Dialog for composing an order note. The caller sets the connection, IdComanda, IdGrupo and
' product name before showing it. On load the group's preset notes are read from Obs_Pedidos into
' a checkbox list, and checked presets can be appended to the free-text box. Accept stores the
' trimmed text in Observacao, writes it to Comanda.ObservPedido when the comanda id is positive,
' and returns OK. Cancel returns Cancel.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb

Public Class frmObservarPedido

    Const kNomeTabela As String = "Obs_Pedidos"
    Const kCampoPrmKey As String = "Id_Obs"

    ''' <summary>
    ''' Must be set through ConexaoOleDB before the form loads, because both the Load query and the
    ''' Accept update go through it.
    ''' </summary>
    Dim m_Cn As OleDbConnection = Nothing
    Dim m_Id_Comanda As Integer = 0
    Dim m_Id_Grupo As Integer = 0
    Dim m_Observacao As String = String.Empty

    Dim maDimensaoForm() As Integer = {50, 50, 520, 652}

    WriteOnly Property ConexaoOleDB() As OleDbConnection
        Set(value As OleDbConnection)
            m_Cn = value
        End Set
    End Property

    WriteOnly Property IdComanda() As Integer
        Set(value As Integer)
            m_Id_Comanda = value
        End Set
    End Property

    WriteOnly Property IdGrupo() As Integer
        Set(value As Integer)
            m_Id_Grupo = value
        End Set
    End Property

    WriteOnly Property NomeProduto As String
        Set(value As String)
            NomeProduto_Label.Text = value
        End Set
    End Property

    ReadOnly Property Observacao As String
        Get
            Return m_Observacao
        End Get
    End Property

    Private Sub Formulario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sSql As String
        Dim oDt As DataTable
        Dim ex As Exception

        Me.Icon = My.Resources.Comanda_ico
        LerConfigForm(Me, maDimensaoForm, False, True, False, Nothing, False)
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        Try
            sSql = "SELECT " & _
                    "Id_Obs, " & _
                    "Obs " & _
                    "FROM Obs_Pedidos " & _
                    "WHERE Id_Grupo = @Id_Grupo " & _
                    "ORDER BY Id_Obs"

            ' IdGrupo limits the query to that group's presets. Sorting by Id_Obs fixes the order
            ' in which they appear in the list.
            oDt = GetDataTable(m_Cn, sSql, "@Id_Grupo", m_Id_Grupo)
            CarregaListView(oDt)
            oDt.Dispose()

        Catch ex
            MessageBox.Show(ex.Message, "frmObservarPedido.Load")
        End Try
    End Sub

    Private Sub frmObservarPedido_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Observacao_TextBox.Focus()
    End Sub

    Private Sub Formulario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        If Me.WindowState <> FormWindowState.Minimized Then
            ' Width is locked at 660 unless gbLiberarWidthForm allows widening, in which case 660
            ' is only the minimum.
            If gbLiberarWidthForm Then
                If Me.Width < 660 Then
                    Me.Width = 660
                End If
            Else
                Me.Width = 660
            End If
            If Me.Height < 530 Then
                Me.Height = 530
            End If
        End If

        ' The group box and list track the form height. At the minimum height of 530, the group
        ' box is 238 and the list is 208.
        GroupBox2.Height = Me.Height - 292
        ListView1.Height = GroupBox2.Height - 30
    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        SalvaConfigForm(Me, maDimensaoForm, Nothing)
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Observar_Pedido)
    End Sub

    Private Sub CarregaListView(ByRef dt As DataTable)
        On Error Resume Next
        With ListView1
            ' Clear also drops the columns, so the single headerless column is re-added on every
            ' rebuild.
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .MultiSelect = False
            .GridLines = True
            .CheckBoxes = True
            .Columns.Add(My.Resources.F15_COL_LISTVIEW_OBS, 570, HorizontalAlignment.Left)
            .HeaderStyle = ColumnHeaderStyle.None
            Call IncluiItemsListView(dt)
        End With
    End Sub

    Private Sub IncluiItemsListView(ByVal dt As DataTable)
        On Error Resume Next
        Dim elem As ListViewItem
        Dim dr As DataRow

        For Each dr In dt.Rows
            ' The visible text is the trimmed obs column. Tag keeps the Id_Obs key.
            elem = New ListViewItem(dr.Item("obs").ToString.Trim, 0)
            elem.Tag = dr.Item(kCampoPrmKey)
            ListView1.Items.Add(elem)
        Next
    End Sub

    Private Sub ArranjarObs_Button_Click(sender As System.Object, e As System.EventArgs) Handles ArranjarObs_Button.Click
        ' Trailing spaces are removed first so the separator joins cleanly. For example, "sem sal
        ' " plus the checked preset "bem passado" gives "sem sal; bem passado". Each appended item
        ' is unchecked, so a second click does not add it again.
        Observacao_TextBox.Text = Observacao_TextBox.Text.TrimEnd
        For Each lvi As ListViewItem In ListView1.Items
            If lvi.Checked Then
                If Observacao_TextBox.Text.Length > 0 Then
                    Observacao_TextBox.Text += "; "
                End If
                Observacao_TextBox.Text += lvi.Text
                lvi.Checked = False
            End If
        Next
        Aceitar_Button.Focus()
    End Sub

    Private Sub Aceitar_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Aceitar_Button.Click
        Dim sSql As String

        ' An empty box is rejected with a message and the form stays open with focus back on the
        ' text box.
        If Observacao_TextBox.Text.Equals(String.Empty) Then
            MessageBox.Show(My.Resources.F30_MSG_OBS_EM_BRANCO, My.Resources.F30_TIT_OBSERVACAO_PEDIDO)
            Observacao_TextBox.Focus()

        Else
            m_Observacao = Observacao_TextBox.Text.Trim
            ' The database is written only for a positive comanda id. Otherwise the caller just
            ' reads Observacao after an OK result.
            If m_Id_Comanda > 0 Then
                sSql = "UPDATE " & _
                        "Comanda " & _
                        "SET ObservPedido = @Observ " & _
                        "WHERE Id = @Id"
                ExecutaSQL(m_Cn, sSql, "@Observ", m_Observacao, "@Id", m_Id_Comanda)
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        ' Observacao is not touched here, so it keeps its previous value, which is empty unless
        ' set earlier.
        Observacao_TextBox.Text = String.Empty
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
