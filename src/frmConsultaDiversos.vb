Imports System.Data.OleDb
''' <summary>
''' Janela de pesquisa usada pelas classes Pesquisa*: lista as linhas de StringSQL, com as colunas
''' de NomeColunas (as colunas além delas ficam ocultas). Na escolha devolve OK, com Nome = primeira
''' coluna, Codigo = segunda (ou o Id, se vazia) e Id_Pk = a coluna IndicePK; sem escolha Codigo fica
''' vazio.
''' </summary>
Public Class frmConsultaDiversos

    Private m_cn As OleDbConnection
    Private msSQL As String = String.Empty
    Private miIndicePK As Integer = 0
    ''' <summary>
    ''' Any of these three arrays may be shorter than maNomes; Load then uses width 100 and left
    ''' alignment for the missing entries, e.g. three names with two widths give the third column a
    ''' width of 100.
    ''' </summary>
    Private maLargura() As Integer = {}
    Private maNomes() As String = {}
    Private maAlinhamento() As HorizontalAlignment = {}
    Private msCodigo As String = String.Empty
    Private msNome As String = String.Empty
    ''' <summary>
    ''' Stays Nothing until a row is confirmed, so callers must check the dialog result before
    ''' reading Id_Pk.
    ''' </summary>
    Private mIdPk As Object = Nothing

    ''' <summary>
    ''' Must be set before the form loads, because Load reads the connection's state without a null
    ''' check.
    ''' </summary>
    Public WriteOnly Property ConexaoOleDB() As OleDbConnection
        Set(ByVal value As OleDbConnection)
            m_cn = value
        End Set
    End Property
    Public WriteOnly Property StringSQL() As String
        Set(ByVal value As String)
            msSQL = value
        End Set
    End Property
    ''' <summary>
    ''' Zero-based column of the query result whose value goes into each item's Tag; the default 0
    ''' takes the first column.
    ''' </summary>
    Public WriteOnly Property IndicePK() As Integer
        Set(ByVal value As Integer)
            miIndicePK = value
        End Set
    End Property
    Public WriteOnly Property LarguraColunas() As Integer()
        Set(ByVal value As Integer())
            maLargura = value
        End Set
    End Property
    Public WriteOnly Property NomeColunas() As String()
        Set(ByVal value As String())
            maNomes = value
        End Set
    End Property
    Public WriteOnly Property AlinhamentoColunas() As HorizontalAlignment()
        Set(ByVal value As HorizontalAlignment())
            maAlinhamento = value
        End Set
    End Property
    Public WriteOnly Property LarguraFormulario() As Integer
        Set(ByVal value As Integer)
            Me.Width = value
        End Set
    End Property
    Public WriteOnly Property AlturaFormulario() As Integer
        Set(ByVal value As Integer)
            Me.Height = value
        End Set
    End Property
    Public ReadOnly Property Codigo() As String
        Get
            Return msCodigo
        End Get
    End Property
    Public ReadOnly Property Nome() As String
        Get
            Return msNome
        End Get
    End Property
    Public ReadOnly Property Id_Pk() As Object
        Get
            Return mIdPk
        End Get
    End Property

    Private Sub frmConsultaDiversos_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        For i As Integer = 0 To maNomes.Length - 1
            ListView1.Columns.Add(maNomes(i), If(i < maLargura.Length, maLargura(i), 100), _
                                  If(i < maAlinhamento.Length, maAlinhamento(i), HorizontalAlignment.Left))
        Next
        ' The connection is opened here only when it was not already open, and the Finally block
        ' closes only what was opened here, so a caller's open connection stays open.
        Dim fechar As Boolean = m_cn.State <> ConnectionState.Open
        If fechar Then m_cn.Open()
        Try
            For Each linha As DataRow In GetDataTable(m_cn, msSQL).Rows
                Dim item As New ListViewItem(linha(0).ToString)
                ' Every result column becomes a subitem, but only the columns named in maNomes get
                ' headers, so the extra values stay hidden.
                For i As Integer = 1 To linha.ItemArray.Length - 1
                    item.SubItems.Add(linha(i).ToString)
                Next
                item.Tag = linha(miIndicePK)
                ListView1.Items.Add(item)
            Next
        Finally
            If fechar Then m_cn.Close()
        End Try
        ' Preselecting the first row lets OK return it without a click.
        If ListView1.Items.Count > 0 Then ListView1.Items(0).Selected = True
    End Sub

    Private Sub Pesquisa_TextBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Pesquisa_TextBox.TextChanged
        Dim i As Integer = c_ListView.BuscaIndexItem(ListView1, Pesquisa_TextBox.Text)
        ' A negative index leaves the current selection unchanged.
        If i > -1 Then
            ListView1.Items(i).Selected = True
            ListView1.EnsureVisible(i)
        End If
    End Sub

    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' The Static variable keeps its value between clicks, so Sort gets the same header
        ' variable on every call.
        Static coluna As ColumnHeader = Nothing
        SortListView.Sort(ListView1, coluna, e.Column)
    End Sub

    ''' <summary>
    ''' Handles both the button and a double-click; with no selection the dialog stays open and
    ''' nothing changes.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click, ListView1.DoubleClick
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim item As ListViewItem = ListView1.SelectedItems(0)
        msNome = item.Text
        mIdPk = item.Tag
        ' Codigo comes from the trimmed second column, and is empty when the row has only one
        ' column.
        msCodigo = If(item.SubItems.Count > 1, item.SubItems(1).Text.Trim, String.Empty)
        ' Uma linha sem código (um cliente sem Codigo) é devolvida pelo seu Id.
        If msCodigo.Length = 0 Then msCodigo = mIdPk.ToString
        ' OK is set only on this path, so closing the window any other way leaves Codigo empty.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
