''' <summary>
''' Abre o frmReportView com o relatório (.rdlc), a fonte de dados e os parâmetros informados.
''' </summary>
Public Class AbrirReportViewer

    ''' <summary>
    ''' Width and height default to 840 by 660 and are copied onto the form before it is shown.
    ''' </summary>
    Public Property LarguraFormulario() As Integer = 840
    Public Property AlturaFormulario() As Integer = 660
    Public Property ArquivoRelatorio() As String = String.Empty
    Public Property DataSource() As String = String.Empty
    Public Property StringSql() As String = String.Empty
    Public Property TituloFormulario() As String = String.Empty
    ''' <summary>
    ''' NomeParametros and ValorParametros are passed on exactly as set, and stay Nothing unless the
    ''' caller fills them.
    ''' </summary>
    Public Property NomeParametros() As String() = Nothing
    Public Property ValorParametros() As String() = Nothing
    Public Property oDataTable() As DataTable = Nothing

    Public Sub AbrirfrmReportViewer()
        Dim frm As New frmReportView
        frm.Width = LarguraFormulario
        frm.Height = AlturaFormulario
        frm.ArquivoRelatorio = ArquivoRelatorio
        frm.DataSource = DataSource
        frm.StringSql = StringSql
        frm.NomeParametros = NomeParametros
        frm.ValorParametros = ValorParametros
        ' The table is handed over only when one is set, so otherwise the form keeps its own
        ' value.
        If oDataTable IsNot Nothing Then frm.oDataTable = oDataTable
        frm.Text = TituloFormulario
        ' Show is modeless, so this returns while the report window stays open.
        frm.Show()
    End Sub

End Class
