' A form that hosts a ReportViewer showing a local report definition file. Callers set the
' write-only properties before the form loads: report file name, data source name, an optional SQL
' query or DataTable, and parallel parameter name and value arrays. Load resolves the report path,
' applies the parameters, fills the table from the database when SQL is given, binds it under the
' data source name and refreshes. customizeReportViewer walks the viewer's control tree to replace
' label and toolbar texts. Any exception raised in Load is shown in a message box instead of
' propagating.
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Reporting.WinForms

Public Class frmReportView

    'Variáveis de configuração do sistema
    Dim _ArqRelatorio As String
    Dim _DataSource As String
    Dim _StrSql As String = String.Empty
    ''' <summary>
    ''' Starts as an empty table, so the report still binds with no SQL; a table set through
    ''' oDataTable replaces it, and rows from a query are added to whatever it holds.
    ''' </summary>
    Dim _DataTable As New DataTable
    ''' <summary>
    ''' Read together with _ValorParametros by position, so the value array needs at least as many
    ''' entries as the name array.
    ''' </summary>
    Dim _NomeParametros() As String = Nothing
    Dim _ValorParametros() As String = Nothing

    WriteOnly Property oDataTable() As DataTable
        Set(ByVal value As DataTable)
            _DataTable = value
        End Set
    End Property

    WriteOnly Property ArquivoRelatorio() As String
        Set(ByVal value As String)
            _ArqRelatorio = value
        End Set
    End Property

    ''' <summary>
    ''' Becomes the ReportDataSource name, which must match the dataset name in the report
    ''' definition for the data to reach the report.
    ''' </summary>
    WriteOnly Property DataSource() As String
        Set(ByVal value As String)
            _DataSource = value
        End Set
    End Property

    WriteOnly Property StringSql() As String
        Set(ByVal value As String)
            _StrSql = value
        End Set
    End Property

    Public WriteOnly Property NomeParametros() As String()
        Set(ByVal value As String())
            _NomeParametros = value
        End Set
    End Property

    Public WriteOnly Property ValorParametros() As String()
        Set(ByVal value As String())
            _ValorParametros = value
        End Set
    End Property

    ''' <summary>
    ''' Chamado quando o relatório tiver que ser carregado na tela
    ''' </summary>
    Private Sub ReportViewer1_Load(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor

            customizeReportViewer(Me.ReportViewer1)

            Dim RW As LocalReport = Me.ReportViewer1.LocalReport

            Dim LocaldoRel As String
            ' The working folder is tried first and the application folder second; if neither has
            ' the file, an exception ends Load and its message is shown.
            LocaldoRel = m_Inicial.gsPastaTrabalho + "\" + _ArqRelatorio
            If Not Directory.Exists(m_Inicial.gsPastaTrabalho) OrElse Not File.Exists(LocaldoRel) Then
                LocaldoRel = Application.StartupPath + "\" + _ArqRelatorio
                If Not File.Exists(LocaldoRel) Then Throw New Exception(String.Format("Arquivo de relatório {0} não encontrado!", _ArqRelatorio))
            End If
            RW.ReportPath = LocaldoRel

            ' Cleared so the single source added later is the only one bound.
            RW.DataSources.Clear()

            ' Informa parametros, qdo tiver.
            If Not _NomeParametros Is Nothing Then
                ' vi is the last index; for three names vi = 2, and id(0..2) holds three
                ' parameters.
                Dim vi As Integer = _NomeParametros.GetLength(0) - 1
                Dim id(vi) As ReportParameter

                For j As Integer = 0 To vi
                    id(j) = New ReportParameter(_NomeParametros(j), _ValorParametros(j))
                Next

                RW.SetParameters(id)
            End If

            ' Only drops the local reference; the viewer keeps its LocalReport, which is reached
            ' again through ReportViewer1 below.
            RW = Nothing

            If Not _StrSql.Equals(String.Empty) Then

                Dim FinanceiroCnn As OleDbConnection = Nothing
                Dim bRet As Boolean = Conexao.AbreConexaoBancoDados(FinanceiroCnn, True, Nothing)
                If bRet Then
                    Try
                        Using da As OleDbDataAdapter = New OleDbDataAdapter(_StrSql, FinanceiroCnn)
                            ' Fill adds rows to the existing table, so a table supplied through
                            ' oDataTable keeps its rows and gains the query results.
                            da.Fill(_DataTable)
                        End Using
                    Finally
                        ' The connection is closed even when Fill throws; that exception then
                        ' reaches the outer Catch.
                        FinanceiroCnn.Close()
                    End Try
                Else
                    ' When the connection fails, the table is set to Nothing, so no data source is
                    ' added and the report is not refreshed.
                    _DataTable = Nothing
                End If

            End If

            If Not _DataTable Is Nothing Then
                Dim rDataSource = New ReportDataSource(_DataSource, _DataTable)
                Me.ReportViewer1.LocalReport.DataSources.Add(rDataSource)
                Me.ReportViewer1.RefreshReport()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Visits every control under report_viewer, recursing into any control with children, so
    ''' labels and toolbars nested at any depth are reached.
    ''' </summary>
    Private Sub customizeReportViewer(ByVal report_viewer As Control)
        ' Examine os controles no relatório de viewer.
        Dim contained_control As Control
        Dim lbl As Label
        Dim ts As ToolStrip
        For Each contained_control In report_viewer.Controls
            ' Localize Textos
            If TypeOf contained_control Is Label Then
                lbl = DirectCast(contained_control, Label)

                Select Case lbl.Name
                    Case "LblGeneratingReport"
                        ' Applied whatever the language setting is; only the toolbar changes below
                        ' depend on it.
                        lbl.Text = "Report is loading now ... "
                End Select
            End If

            ' Localize itens de menu suspenso.
            If m_Inicial.gs_language.Substring(0, 2) = "pt" Then
                If TypeOf contained_control Is ToolStrip Then
                    ' Localize itens de menu suspenso.
                    ts = DirectCast(contained_control, ToolStrip)
                    For Each tsi As ToolStripItem In ts.Items
                        ' Matched on the item's current display text, so only these exact English
                        ' captions are replaced.
                        Select Case tsi.Text
                            Case "Find"
                                tsi.Text = "Pesquisar"
                            Case "Next"
                                tsi.Text = "Próximo"
                            Case "of"
                                tsi.Text = "de"
                        End Select

                        ' Matched by item name rather than text, and only its tooltip is changed.
                        If tsi.Name = "print" Then
                            tsi.ToolTipText = "Imprimir"
                        End If
                    Next tsi
                End If
            End If

            ' Enumera controles recursivamente.
            If contained_control.HasChildren Then _
                customizeReportViewer(contained_control)
        Next
    End Sub

    ''' <summary>
    ''' Chamado quando o formulário estiver sendo finalizado
    ''' </summary>
    Private Sub Formulario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form as soon as it closes, so a closed instance cannot be shown again.
        Me.Dispose()
    End Sub

End Class
