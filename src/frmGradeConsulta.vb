' Shows the result of a caller-supplied SQL query in a read-only grid. The query is loaded into a
' DataTable, bound through BindingSource1 to DataGridView1 and BindingNavigator1, and its columns
' are laid out according to a table key. The caller sets Tabela and StrSql, and optionally the
' hidden columns, the print button and the help keyword, before the form loads. Load restores the
' saved window settings, opens the connection and calls GeraDataTable, which fills the table and
' calls ConfiguraDataGridView; Shown runs that layout again. The filter button turns user input
' into a DataView RowFilter on the last clicked column, narrows the table to the matching rows and
' shows a column sum. For "TotaisContasFechadas" the rows also get a computed Total and an
' appended totals row marked with Id_Comanda = -1, which the sum skips.
Option Explicit On
Imports System.Data.OleDb

Public Class frmGradeConsulta

    #Region "Atributos"

    ''' <summary>
    ''' The table key chooses the column layout in ConfiguraDataGridView, the summed column in the
    ''' filter handler and the totals adjustment in GeraDataTable. It is also part of the
    ''' window-settings key, so it must be set before the form loads.
    ''' </summary>
    Private msTabela As String = String.Empty
    Public WriteOnly Property Tabela As String
        Set(ByVal sTmp As String)
            msTabela = sTmp
        End Set
    End Property

    ''' <summary>
    ''' Query text passed as is to Oper_Dados.GetDataTable on every load and every refresh.
    ''' </summary>
    Private msStrSql As String = String.Empty
    Public WriteOnly Property StrSql As String
        Set(ByVal sTmp As String)
            msStrSql = sTmp
        End Set
    End Property

    ''' <summary>
    ''' An Integer entry is hidden as a column index. Any other entry is converted with ToString and
    ''' hidden as a column name.
    ''' </summary>
    Private oColumnOcultar() As Object = Nothing
    Public WriteOnly Property oColunasOcultar As Object()
        Set(ByVal oTmp As Object())
            oColumnOcultar = oTmp
        End Set
    End Property

    ''' <summary>
    ''' Copied to BindingNavigatorPrint.Visible at the end of every ConfiguraDataGridView call.
    ''' </summary>
    Private mbBotãoImpressão As Boolean = False
    Public WriteOnly Property ApresentarBotãoImpressora As Boolean
        Set(ByVal value As Boolean)
            mbBotãoImpressão = value
        End Set
    End Property

    ''' <summary>
    ''' Keyword looked up in the help file's keyword index by both the help button and F1.
    ''' </summary>
    Private msIndiceAjuda As String = "Objetivo"
    Public WriteOnly Property IndiceAjuda As String
        Set(ByVal value As String)
            msIndiceAjuda = value
        End Set
    End Property

    ''' <summary>
    ''' Obtained through Conexao.AbreConexaoBancoDados in Load. GeraDataTable opens it around each
    ''' fill and closes it in its Finally, and FormClosed disposes it.
    ''' </summary>
    Private m_Cn As OleDbConnection = Nothing
    ''' <summary>
    ''' Shared by the grid binding, the filter and the totals. A successful filter replaces this
    ''' reference with a copy holding only the matching rows, so later filters narrow that copy
    ''' further until a refresh refills it.
    ''' </summary>
    Private m_DataTable As New DataTable

    ''' <summary>
    ''' The same array is handed to both ConfigForm calls, so the settings read on load and written
    ''' on close use one layout.
    ''' </summary>
    Private maDimensaoForm() As Integer = {20, 30, 600, 1000}

    #End Region

    ''' <summary>
    ''' Settings are stored under the form name plus the table key, e.g. "frmGradeConsulta.Comanda",
    ''' so each table key keeps its own window layout. Data is loaded only when the connection call
    ''' reports success.
    ''' </summary>
    Private Sub Formulario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ConfigForm.LerConfigForm(Me, Me.maDimensaoForm, True, True, False, Me.Name & "." & msTabela, False)
        If Conexao.AbreConexaoBancoDados(m_Cn, True, Nothing) Then
            GeraDataTable()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the layout once the form is visible. The DataTable renames already done during Load
    ''' now fail and are skipped by On Error Resume Next, while widths, hidden columns and read-only
    ''' flags are applied again.
    ''' </summary>
    Private Sub Formulario_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ConfiguraDataGridView(Me.msTabela)
    End Sub


    ''' <summary>
    ''' Skipped while minimized. The form is held to at least 700 x 300, and the panel and grid
    ''' follow with fixed margins; e.g. a width of 900 gives a panel width of 869, and a form height
    ''' of 500 gives a panel 448 high and a grid 420 high.
    ''' </summary>
    Private Sub Formulario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
            If Me.Height < 300 Then Me.Height = 300
            If Me.Width < 700 Then Me.Width = 700
            Me.Panel1.Height = Me.Height - 52
            Me.Panel1.Width = Me.Width - 31
            Me.DataGridView1.Height = Me.Panel1.Height - 28
        End If
    End Sub

    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Uses the same key as Load, so the layout is restored for the same table key next time.
        ConfigForm.SalvaConfigForm(Me, Me.maDimensaoForm, Me.Name & "." & msTabela)
        m_Cn.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Formulario_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' F1 goes through the help button so both paths open the same keyword.
        BindingNavigatorHelp.PerformClick()
    End Sub

    ''' <summary>
    ''' Reloads the query into m_DataTable, rebinds the grid and reapplies the layout. Any failure
    ''' is shown in a message box, and the connection is closed on every path.
    ''' </summary>
    Private Sub GeraDataTable()
        Try
            ' Drops the rows and any row filter left by an earlier fill or filter; errors here are
            ' ignored so the fill below still runs.
            m_DataTable.Clear()
            m_DataTable.DefaultView.RowFilter = Nothing
        Catch ex As Exception
        End Try
        Try
            ' The Finally below closes the connection after every fill, so each refresh reopens it
            ' here.
            If m_Cn.State <> ConnectionState.Open Then m_Cn.Open()
            Call Oper_Dados.GetDataTable(m_DataTable, m_Cn, msStrSql)

            ' The bindings are set before ConfiguraDataGridView because that method works on the
            ' grid columns generated from this table.
            Me.BindingSource1.DataSource = m_DataTable
            Me.BindingNavigator1.BindingSource = Me.BindingSource1
            Me.DataGridView1.DataSource = Me.BindingSource1
            ' This runs before AjustarDadosConsulta, which reads the columns of
            ' "TotaisContasFechadas" by their query names; that layout does not rename them.
            Me.ConfiguraDataGridView(Me.msTabela)

            ' ajustar dados consulta tabela TotaisContasFechadas
            If Me.msTabela.Equals("TotaisContasFechadas") Then AjustarDadosConsulta()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmGradeConsulta.LerDataSet")
        Finally
            m_Cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Column index of the last clicked cell; it stays 0 until a click, so filtering first uses the
    ''' first column.
    ''' </summary>
    Private mColunaClicada As Integer = 0
    Private Sub DataGridView1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick
        Me.mColunaClicada = e.ColumnIndex
    End Sub

    ''' <summary>
    ''' Builds an expression prefix for the clicked column and prompts until the user gives up
    ''' (empty entry) or a filter with =, &gt; or &lt; is applied. Invalid entries show an example
    ''' and prompt again; any exception ends the handler with an error message.
    ''' </summary>
    Private Sub FiltroRegistos_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorFiltroRegistros.Click
        Try
            Dim sFiltro As String = String.Empty
            Dim sField As String = DataGridView1.Columns(mColunaClicada).Name
            Dim tipo As Type = DataGridView1.Columns(mColunaClicada).ValueType
            ' Brackets let column names with spaces, such as "Total Conta", appear in the
            ' expression. A String column "Produto" yields "[Produto] = '".
            Dim sFormat As String = "[{0}]"
            If tipo.Equals(GetType(String)) Then
                sFormat &= " = '"
            ElseIf tipo.Equals(GetType(System.DateTime)) Then
                ' Date columns get a two-sided range. "{0}" stays in the text so the Format call
                ' below can insert the column name into both halves.
                sFormat = ConstroeFormatoData(sFormat)
            Else
                sFormat &= " = "
            End If
            ' E.g. the numeric column "Valor" gives "[Valor] = " here.
            sField = String.Format(sFormat, sField)

            Do
                Dim oInputBox As New InputBoxOwner
                ' An empty result skips both branches below and ends the outer loop at its Until
                ' test.
                sFiltro = oInputBox.ShowDialog(My.Resources.F27_MSG_INFORM_FILTRO, My.Resources.F27_TIT_FILTRO_REGISTRO, sField, False)
                oInputBox.Dispose()

                If sFiltro.Equals(String.Empty) Then

                ElseIf Not sFiltro.Equals(String.Empty) Then
                    ' Text without a comparison operator is rejected with an example message and
                    ' the loop asks again.
                    If Not sFiltro.Contains("=") AndAlso Not sFiltro.Contains(">") AndAlso Not sFiltro.Contains("<") Then
                        MessageBox.Show(My.Resources.F27_MSG_EXEMPLO_FILTRO, My.Resources.F27_TIT_EXPRESSAO_FILTRO, MessageBoxButtons.OK)
                    Else
                        ' DataView expressions delimit strings with single quotes, so typed double
                        ' quotes are converted.
                        sFiltro = sFiltro.Replace("""", "'")
                        ' Index of the operator found by PosicaoSinal; iPos then moves past it for
                        ' String columns.
                        Dim PosSinal As Integer = PosicaoSinal(sFiltro)
                        Dim iPos As Integer = PosSinal
                        ' Wraps the typed value in quotes. For "[Produto] = cafe": PosSinal is 10,
                        ' iPos moves over the space to 11, and no quote follows, so the result is
                        ' "[Produto] = 'cafe'". If only an opening quote was typed, a closing one
                        ' is appended. Text ending right after the operator makes Substring throw,
                        ' which the outer Catch reports.
                        If tipo.Equals(GetType(String)) Then
                            Dim sAspas As String = sFiltro.Substring(iPos + 1, 1)
                            While sAspas = Space(1) OrElse sAspas = "="
                                iPos += 1
                                sAspas = sFiltro.Substring(iPos + 1, 1)
                            End While
                            sAspas = "'"
                            If sFiltro.IndexOf(sAspas, iPos + 1) = -1 Then
                                sFiltro = sFiltro.Substring(0, iPos + 1) & sAspas & sFiltro.Substring(iPos + 1).TrimEnd & sAspas
                            ElseIf sFiltro.IndexOf(sAspas, sFiltro.Length - 1) = -1 Then
                                sFiltro &= sAspas
                            End If
                        End If
                        ' Applies the filter. On a match, m_DataTable becomes a copy of the
                        ' matching rows and is rebound. With no match, the filter stays on the
                        ' bound default view, so the grid shows no rows.
                        Dim ok As Boolean = True
                        Do
                            ok = True
                            Dim oDataView As DataView = m_DataTable.DefaultView
                            oDataView.RowFilter = sFiltro
                            If oDataView.ToTable.Rows.Count > 0 Then
                                m_DataTable = oDataView.ToTable
                                Me.BindingSource1.DataSource = m_DataTable
                            End If
                            Me.DataGridView1.Refresh()
                            ' One retry for text equality with no rows: "[Produto] = 'cafe'"
                            ' becomes "[Produto]  LIKE '%cafe%'". The character at PosSinal is
                            ' then a space, so this test fails on the next pass and the loop ends.
                            If DataGridView1.RowCount = 0 AndAlso tipo.Equals(GetType(String)) AndAlso sFiltro.Substring(PosSinal, 1).Equals("=") Then
                                sFiltro = sFiltro.Substring(0, PosSinal) & " LIKE '%" & sFiltro.Substring(iPos + 1).Replace("'", "") & "%'"
                                ok = False
                            End If
                        Loop Until ok

                        ' The summed column is found by header text, which must equal these
                        ' strings exactly.
                        If Me.msTabela = "TotaisContasFechadas" Then
                            SomaColunaValor("Total")
                        ElseIf Me.msTabela = "Faturamento" Then
                            SomaColunaValor("Total Conta")
                        Else
                            SomaColunaValor("Valor")
                        End If
                        ' Clearing the text ends the prompt loop after one applied filter.
                        sFiltro = String.Empty
                    End If
                End If

            Loop Until sFiltro = String.Empty
        Catch ex As Exception
            ' Appends a filter hint to the exception text.
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & My.Resources.F27_MSG_ERRO_FILTRO, My.Resources.F27_TIT_FILTRO_REGISTRO, MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the index of the first '&gt;' if any, else of the first '&lt;', else of the first
    ''' '=', else -1. The check is by operator priority, not by leftmost position; for "[Valor]
    ''' &gt;= 10" it returns 8.
    ''' </summary>
    Private Function PosicaoSinal(ByVal Texto As String) As Integer
        Dim PosSinal As Integer = -1
        Dim sSinal() As Char = {">"c, "<"c, "="c}

        For i As Integer = 0 To 2
            PosSinal = Texto.IndexOf(sSinal(i))
            If PosSinal > -1 Then
                Exit For
            End If
        Next i
        Return PosSinal
    End Function

    ''' <summary>
    ''' Builds "[{0}] &gt;= #M/D/YYYY time# AND [{0}] &lt;= #M/D/YYYY 23:59:59#" from the current
    ''' cell. It keeps rows from that cell's time of day to the end of the same day. Month/day order
    ''' is what DataView # literals expect, and the time text comes from ToLongTimeString in the
    ''' current culture. If the current cell is missing or not a date, the bare "[{0}]" is returned.
    ''' </summary>
    Private Function ConstroeFormatoData(ByVal formato As String) As String
        Try
            Dim oData As Date = CDate(Me.DataGridView1.CurrentCell.Value)
            Dim iDia As Integer = oData.Day
            Dim iMes As Integer = oData.Month
            Dim iAno As Integer = oData.Year
            Dim sHora As String = oData.ToLongTimeString

            Dim dataIni As String = iMes.ToString & "/" & iDia.ToString & "/" & iAno.ToString
            Dim dataFim As String = dataIni & " " & "23:59:59"
            dataIni &= " " & sHora
            formato &= " >= #{1}# AND " & formato & " <= #{2}#"
            ' "{0}" is passed as the first argument so the placeholder survives for the
            ' column-name Format in the filter handler.
            formato = String.Format(formato, "{0}", dataIni, dataFim)
        Catch ex As Exception
        End Try
        Return formato
    End Function

    ''' <summary>
    ''' Finds the first grid column whose header equals sField, sums its cells over the grid rows
    ''' and shows the total in the toolbar labels. If no header matches, nothing is shown; any error
    ''' is ignored.
    ''' </summary>
    Private Sub SomaColunaValor(ByVal sField As String)
        Dim nColValor As Integer = -1
        Dim dTotal As Decimal = 0
        Try

            ' achar coluna "onde posso colocar com o total"
            With Me.DataGridView1
                For nCol As Integer = 0 To .Columns.Count - 1
                    If .Columns(nCol).HeaderText.Equals(sField) Then
                        nColValor = .Columns(nCol).Index
                        Exit For
                    End If
                Next nCol

                If nColValor > -1 Then

                    ' acumular colunas
                    For nCol As Integer = 0 To .Rows.Count - 1
                        ' Skips the totals row added by AjustarDadosConsulta (Id_Comanda = -1) so
                        ' it is not counted twice.
                        If Me.msTabela.Equals("TotaisContasFechadas") AndAlso Converte.CToDec(.Rows(nCol).Cells("Id_Comanda").Value) = -1 Then Continue For
                        dTotal += Converte.CToDec(.Rows(nCol).Cells(nColValor).Value)
                    Next nCol

                    Me.ToolStripSeparator6.Visible = True
                    ' The label text is a template with {0}. After the first replacement no
                    ' placeholder remains, so later calls keep the first column name.
                    Me.ToolStripLabel1.Text = String.Format(ToolStripLabel1.Text, sField)
                    Me.ToolStripLabel1.Visible = True
                    Me.ToolStripLabel2.Visible = True
                    Me.ToolStripSeparator7.Visible = True

                    ' E.g. 1234567.5 shows as "1,234,567.50" under a culture with comma grouping
                    ' and a dot decimal.
                    Me.ToolStripLabel2.Text = dTotal.ToString("###,###,##0.00")

                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RefrescaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorRefresca.Click
        ' Refilling clears m_DataTable, so this also discards any filter and restores the full
        ' query result.
        GeraDataTable()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorHelp.Click
        ' Opens the help file at the keyword index for msIndiceAjuda.
        Call Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, Me.msIndiceAjuda)
    End Sub

    Private Sub SairToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSair.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' For each table key, renames query columns in the DataTable to localized titles and sets
    ''' widths, headers and formats; the grid columns are then addressed by the new names. After the
    ''' Select it hides the requested columns, makes every column read-only and sets the print
    ''' button. On Error Resume Next skips any failing step, such as a rename already done on an
    ''' earlier call.
    ''' </summary>
    Private Sub ConfiguraDataGridView(ByVal Tabela As String)
        On Error Resume Next
        Dim sTitulo As String = String.Empty

        With Me.DataGridView1

            ' TABELA COMANDAFECHADA
            Select Case Tabela

                Case "ComandaFechada"
                    ' dimensões das colunas
                    Me.SetWidthColunas()

                    ' The generic type-based widths come first, so the specific widths below
                    ' override them.
                    sTitulo = Oper_String.FirstCharToUpper(My.Resources.F20_MSG_PRECO)
                    ' The next line finds the grid column only under the new title, so the rename
                    ' must come first.
                    Me.m_DataTable.Columns("preco").ColumnName = sTitulo
                    .Columns(sTitulo).HeaderText = sTitulo

                    sTitulo = My.Resources.F17_COL_LISTVIEW_TAXASERV
                    Me.m_DataTable.Columns("taxaservico").ColumnName = sTitulo
                    .Columns(sTitulo).HeaderText = sTitulo

                    sTitulo = My.Resources.F27_TIT_PEDIDO
                    Me.m_DataTable.Columns("numeropedido").ColumnName = sTitulo
                    .Columns(sTitulo).HeaderText = sTitulo

                    sTitulo = My.Resources.F25_TIT_CUPOM
                    Me.m_DataTable.Columns("numerocupom").ColumnName = sTitulo
                    .Columns(sTitulo).HeaderText = sTitulo

                    sTitulo = My.Resources.ALL_TIT_CONTROLE.Trim
                    Me.m_DataTable.Columns("controle").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 70

                    sTitulo = My.Resources.ALL_TIT_DATA.Trim
                    Me.m_DataTable.Columns("data").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 115

                    sTitulo = My.Resources.F27_TIT_PRODUTO.Trim
                    Me.m_DataTable.Columns("produto").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 210
                    sTitulo = My.Resources.ALL_TIT_QUANTIDADE.Trim
                    Me.m_DataTable.Columns("quantidade").ColumnName = sTitulo

                    sTitulo = My.Resources.F27_TIT_DATA_ENCERRAMENTO.Trim
                    Me.m_DataTable.Columns("dataencerramento").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 110

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.F10_TIT_COL_GARCOM).Trim
                    Me.m_DataTable.Columns("id_garcom").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 65

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.F27_TIT_PRODUTO).Trim
                    Me.m_DataTable.Columns("id_produto").ColumnName = sTitulo

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.ALL_TIT_CONTA).Trim
                    Me.m_DataTable.Columns("id_conta").ColumnName = sTitulo

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.F27_TIT_USUARIO).Trim
                    Me.m_DataTable.Columns("id_usuario").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 65

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.F27_TIT_COMPUTADOR).Trim
                    Me.m_DataTable.Columns("id_computador").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 85

                    ' Generic formats run after the renames. "valor" keeps its query name and is
                    ' styled afterwards, so its settings override the generic ones.
                    Me.SetFormatColunas()

                    .Columns("valor").HeaderText = My.Resources.ALL_TIT_VALOR
                    .Columns("valor").Width = 80
                    .Columns("valor").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("valor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("valor").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

                    ' TABELA COMANDA
                Case "Comanda"
                    ' dimensões das colunas
                    Me.SetWidthColunas()

                    ' Overrides the Int32 width from SetWidthColunas for the id column.
                    .Columns("id").Width = 50

                    sTitulo = My.Resources.ALL_TIT_DATA.Trim
                    Me.m_DataTable.Columns("data").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 115

                    sTitulo = Oper_String.FirstCharToUpper(My.Resources.F20_MSG_PRECO)
                    Me.m_DataTable.Columns("preco").ColumnName = sTitulo
                    .Columns(sTitulo).HeaderText = sTitulo
                    .Columns(sTitulo).Width = 70

                    sTitulo = My.Resources.F17_COL_LISTVIEW_TAXASERV
                    Me.m_DataTable.Columns("taxaservico").ColumnName = sTitulo
                    .Columns(sTitulo).HeaderText = sTitulo
                    .Columns(sTitulo).Width = 60

                    sTitulo = My.Resources.F27_TIT_NUMERO_PEDIDO
                    Me.m_DataTable.Columns("numeropedido").ColumnName = sTitulo
                    .Columns(sTitulo).HeaderText = sTitulo
                    .Columns(sTitulo).Width = 60

                    sTitulo = My.Resources.ALL_TIT_QUANTIDADE.Trim
                    Me.m_DataTable.Columns("quantidade").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 70

                    sTitulo = My.Resources.ALL_TIT_CONTROLE.Trim
                    Me.m_DataTable.Columns("controle").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 70

                    sTitulo = My.Resources.F27_TIT_PRODUTO.Trim
                    Me.m_DataTable.Columns("produto").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 210

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.F10_TIT_COL_GARCOM).Trim
                    Me.m_DataTable.Columns("id_garcom").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 65

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.ALL_TIT_CONTA).Trim
                    Me.m_DataTable.Columns("id_conta").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 65

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.F27_TIT_PRODUTO).Trim
                    Me.m_DataTable.Columns("id_produto").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 70

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.F27_TIT_USUARIO).Trim
                    Me.m_DataTable.Columns("id_usuario").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 65

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.F27_TIT_COMPUTADOR).Trim
                    Me.m_DataTable.Columns("id_computador").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 85

                    Me.SetFormatColunas()

                    .Columns("valor").HeaderText = My.Resources.ALL_TIT_VALOR
                    .Columns("valor").Width = 80
                    .Columns("valor").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("valor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("valor").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

                    ' TABELA FATURAMENTO
                Case "Faturamento"
                    ' dimensões das colunas
                    Me.SetWidthColunas()

                    ' "Id_Conta" is addressed before any rename, under its query name.
                    .Columns("Id_Conta").Width = 60
                    sTitulo = My.Resources.ALL_TIT_CONTA.Trim
                    Me.m_DataTable.Columns("conta").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 150
                    ' SomaColunaValor looks for the header "Total Conta" for this table, so this
                    ' composed title must produce that text.
                    sTitulo = My.Resources.ALL_TIT_TOTAL.Trim & Space(1) & My.Resources.ALL_TIT_CONTA.Trim
                    Me.m_DataTable.Columns("totalconta").ColumnName = sTitulo

                    sTitulo = My.Resources.ALL_TIT_DATA.Trim
                    Me.m_DataTable.Columns("data").ColumnName = sTitulo

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.F10_TIT_COL_GARCOM).Trim
                    Me.m_DataTable.Columns("id_garcom").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 65

                    sTitulo = My.Resources.F17_COL_LISTVIEW_TAXASERV
                    Me.m_DataTable.Columns("comissao").ColumnName = sTitulo
                    .Columns(sTitulo).HeaderText = sTitulo

                    sTitulo = My.Resources.R09_TIT_TAXAENTREGA
                    Me.m_DataTable.Columns("taxaentrega").ColumnName = sTitulo
                    .Columns(sTitulo).HeaderText = sTitulo

                    sTitulo = My.Resources.F25_TIT_CUPOM
                    Me.m_DataTable.Columns("numerocupom").ColumnName = sTitulo
                    .Columns(sTitulo).HeaderText = sTitulo

                    ' Formats are applied after the renames; the value columns here keep the
                    ' generic type-based formats.
                    Me.SetFormatColunas()

                Case "SaldoCaixa"
                    ' dimensões das colunas
                    Me.SetWidthColunas()

                    sTitulo = My.Resources.F27_TIT_ACUMULADO.Trim
                    Me.m_DataTable.Columns("acumulado").ColumnName = sTitulo
                    sTitulo = My.Resources.F27_TIT_ULTIMA_RETIRADA.Trim
                    Me.m_DataTable.Columns("ultimaretirada").ColumnName = sTitulo
                    sTitulo = My.Resources.F27_TIT_PRIMEIRO_MOVIMENTO.Trim
                    Me.m_DataTable.Columns("primeiromovimento").ColumnName = sTitulo
                    sTitulo = My.Resources.F27_TIT_ULTIMO_MOVIMENTO.Trim
                    Me.m_DataTable.Columns("ultimomovimento").ColumnName = sTitulo

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.F10_TIT_COL_GARCOM).Trim
                    Me.m_DataTable.Columns("id_garcom").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 65

                    ' The id column is styled after the generic formats so its alignment and width
                    ' win.
                    Me.SetFormatColunas()

                    .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("id").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("id").Width = 50

                Case "TaxaServico"
                    ' dimensões das colunas
                    Me.SetWidthColunas(75, 75, 70, 105, 60, 80)

                    sTitulo = My.Resources.ALL_TIT_DATA.Trim
                    Me.m_DataTable.Columns("data").ColumnName = sTitulo

                    sTitulo = My.Resources.ALL_TIT_TOTAL.Trim
                    Me.m_DataTable.Columns("total").ColumnName = sTitulo

                    sTitulo = My.Resources.ALL_TIT_VALOR.Trim
                    Me.m_DataTable.Columns("valor").ColumnName = sTitulo

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.F10_TIT_COL_GARCOM).Trim
                    Me.m_DataTable.Columns("id_garcom").ColumnName = sTitulo

                    sTitulo = "Id_" & Oper_String.FirstCharToUpper(My.Resources.ALL_TIT_CONTA).Trim
                    Me.m_DataTable.Columns("id_conta").ColumnName = sTitulo

                    Me.SetFormatColunas()

                    ' Renamed after the generic formats; String columns get no generic format, so
                    ' only the width matters.
                    sTitulo = My.Resources.ALL_TIT_NOME.Trim
                    Me.m_DataTable.Columns("nome").ColumnName = sTitulo
                    .Columns(sTitulo).Width = 180

                Case "TotaisContasFechadas"
                    ' dimensões das colunas
                    Me.SetWidthColunas()

                    ' These columns keep their query names (Id_Comanda, Conta, Valor, Serviço,
                    ' Total), which AjustarDadosConsulta and SomaColunaValor read.
                    .Columns("Id_Comanda").Width = 80
                    .Columns("DataEncerramento").Width = 110
                    .Columns("Conta").Width = 210

                    Me.SetFormatColunas()

                    .Columns("Valor").Width = 85
                    .Columns("Valor").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("Valor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("Valor").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("Serviço").Width = 75
                    .Columns("Serviço").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("Serviço").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("Serviço").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("Total").Width = 95
                    .Columns("Total").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("Total").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

            End Select

            ' ocultar colunas
            If Not Me.oColumnOcultar Is Nothing Then
                ' Unknown names or indexes raise errors that On Error Resume Next skips.
                For Each o As Object In Me.oColumnOcultar
                    If TypeOf o Is Integer Then
                        .Columns(CInt(o)).Visible = False
                    Else
                        .Columns(o.ToString).Visible = False
                    End If
                Next
            End If

            ' coluna read-only
            Dim dataCol As DataGridViewColumn
            ' Every column is read-only whatever the table key, so the form only displays data.
            For Each dataCol In DataGridView1.Columns
                dataCol.ReadOnly = True
            Next dataCol

        End With    ' DataGridView1

        ' Applied on every layout pass, so a change to ApresentarBotãoImpressora takes effect on
        ' the next refresh.
        Me.BindingNavigatorPrint.Visible = Me.mbBotãoImpressão
    End Sub

    ''' <summary>
    ''' Sets widths by column value type, with slots 0 to 4 used for Decimal, Int32, Double,
    ''' DateTime and Single. Columns of other types keep their width. Called with no arguments it
    ''' uses the defaults; a caller passing widths must pass at least five.
    ''' </summary>
    Private Sub SetWidthColunas(ParamArray aWidth() As Integer)
        If aWidth.Length = 0 Then
            aWidth = {75, 70, 70, 105, 60, 80}
        End If

        Dim tipo As System.Type
        For Each coluna As DataGridViewColumn In DataGridView1.Columns
            tipo = coluna.ValueType
            If tipo.Equals(GetType(Decimal)) Then
                coluna.Width = aWidth(0)       'CampoReal
            ElseIf tipo.Equals(GetType(Int32)) Then
                coluna.Width = aWidth(1)       'Inteiro
            ElseIf tipo.Equals(GetType(Double)) Then
                coluna.Width = aWidth(2)       'CampoDupla
            ElseIf tipo.Equals(GetType(System.DateTime)) Then
                coluna.Width = aWidth(3)       'Período
            ElseIf tipo.Equals(GetType(System.Single)) Then
                coluna.Width = aWidth(4)
            End If
        Next coluna
    End Sub

    ''' <summary>
    ''' Styles columns by value type: Decimal 1234.5 shows as "1,234.50" and Double 1234.6 as
    ''' "1,235", both right-aligned; DateTime shows day/month/year with hours and minutes; Single
    ''' shows no decimals.
    ''' </summary>
    Private Sub SetFormatColunas()
        Dim tipo As System.Type
        For Each coluna As DataGridViewColumn In DataGridView1.Columns
            tipo = coluna.ValueType
            If tipo.Equals(GetType(Decimal)) Then
                coluna.DefaultCellStyle.Format = "###,###,##0.00"        'CampoReal
                coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                coluna.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ElseIf tipo.Equals(GetType(Int32)) Then
                coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                coluna.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ElseIf tipo.Equals(GetType(Double)) Then
                coluna.DefaultCellStyle.Format = "###,###,##0"    'CampoDupla
                coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                coluna.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ElseIf tipo.Equals(GetType(System.DateTime)) Then
                coluna.DefaultCellStyle.Format = "dd/MM/yyyy HH:mm"        'Período
            ElseIf tipo.Equals(GetType(System.Single)) Then
                coluna.DefaultCellStyle.Format = "#0"
                coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                coluna.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        Next coluna
    End Sub

    ''' <summary>
    ''' Completes the "TotaisContasFechadas" result. Each row's Total is set to Valor plus Serviço,
    ''' a "?" account is replaced by a name looked up by id_conta, and a totals row is appended.
    ''' Rows 10/1 and 20/2 give a totals row of 30, 3 and 33.
    ''' </summary>
    Private Sub AjustarDadosConsulta()
        Dim bNotOpen As Boolean = False
        Dim sSqlConta As String = "SELECT nome FROM Contas WHERE id_conta = @id_conta"
        Dim dValor As Decimal = 0, dServico As Decimal = 0
        Dim dTotalValor As Decimal = 0, dTotalServico As Decimal = 0
        Dim oDataRow As DataRow

        Try
            ' Opens the connection only if it is closed and closes it only in that case. When
            ' GeraDataTable calls this with the connection open, closing is left to its Finally.
            If Me.m_Cn.State <> ConnectionState.Open Then
                Me.m_Cn.Open()
                bNotOpen = True
            End If

            For Each oDataRow In Me.m_DataTable.Rows
                ' verificar se conta existe, se não apresentar o id_conta
                If oDataRow.Item("Conta").Equals("?") Then
                    ' The query is parameterized by the row's id_conta, and the result replaces
                    ' the "?" in Conta.
                    oDataRow.Item("Conta") = Oper_Dados.GetFirstColumn(Me.m_Cn, sSqlConta, "conta não existe", "@id_conta", oDataRow.Item("id_conta"))
                End If

                ' acumular valore e serviço e determinar o total de valor+serviço
                dValor = Converte.CToDec(oDataRow.Item("Valor"))
                dServico = Converte.CToDec(oDataRow.Item("Serviço"))
                oDataRow.Item("Total") = dValor + dServico
                dTotalValor += dValor
                dTotalServico += dServico
            Next oDataRow

            ' linha única de totais
            oDataRow = Me.m_DataTable.NewRow
            ' Id_Comanda = -1 marks this row so SomaColunaValor leaves it out of the filtered sum.
            With oDataRow
                .Item("Id_Comanda") = -1
                .Item("Conta") = "Totais do Período Selecionado:"
                .Item("Valor") = dTotalValor
                .Item("Serviço") = dTotalServico
                .Item("Total") = dTotalValor + dTotalServico
            End With
            ' Added after the loop, so it is not included in its own totals. A refresh clears the
            ' table, so the row is not duplicated.
            Me.m_DataTable.Rows.Add(oDataRow)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AjustarDadosConsulta")
        Finally
            ' Closes only a connection this method opened itself.
            If bNotOpen Then Me.m_Cn.Close()
        End Try
    End Sub

End Class
