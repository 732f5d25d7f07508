' Stand-in for the Microsoft.Reporting.WinForms ReportViewer control (ReportViewer 2012), which has no
' build for Mono/Linux. It does not render the .rdlc layout: it reads the layout named by ReportPath,
' refuses a data source whose name the layout does not declare (as the real control does) and shows the
' report's title, its parameters and the rows of its data source, with the layout's fields as columns.
Imports System.Collections.ObjectModel
Imports System.Xml

Namespace Global.Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly mLocalReport As New LocalReport
        Friend ReadOnly Titulo As New Label With {.Dock = DockStyle.Top, .Height = 28, .Font = New Font(FontFamily.GenericSansSerif, 12, FontStyle.Bold), .Name = "Titulo"}
        Friend ReadOnly Parametros As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Name = "Parametros"}
        Friend ReadOnly Grade As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .Name = "Grade"}

        Public Sub New()
            Controls.Add(Grade)
            Controls.Add(Parametros)
            Controls.Add(Titulo)
        End Sub

        Public ReadOnly Property LocalReport() As LocalReport
            Get
                Return mLocalReport
            End Get
        End Property

        Public Sub RefreshReport()
            Dim layout As New XmlDocument
            layout.Load(mLocalReport.ReportPath)
            Dim ns As New XmlNamespaceManager(layout.NameTable)
            ns.AddNamespace("r", layout.DocumentElement.NamespaceURI)
            Dim valorTitulo As XmlNode = layout.SelectSingleNode("//r:Textbox//r:Value", ns)
            Titulo.Text = If(valorTitulo Is Nothing, IO.Path.GetFileNameWithoutExtension(mLocalReport.ReportPath), valorTitulo.InnerText)
            Parametros.Text = String.Join(Environment.NewLine, mLocalReport.Parametros.Select(Function(p) p.Name & ": " & String.Join(", ", p.Values)))
            Grade.Columns.Clear()
            Grade.DataSource = Nothing
            For Each fonte As ReportDataSource In mLocalReport.DataSources
                Dim dataSet As XmlNode = layout.SelectSingleNode(String.Format("//r:DataSets/r:DataSet[@Name='{0}']", fonte.Name), ns)
                If dataSet Is Nothing Then
                    Throw New InvalidOperationException(String.Format("The data source '{0}' is not declared in the report definition.", fonte.Name))
                End If
                Dim tabela As DataTable = CType(fonte.Value, DataTable)
                Grade.AutoGenerateColumns = False
                For Each campo As XmlNode In dataSet.SelectNodes("r:Fields/r:Field/r:DataField", ns)
                    If tabela.Columns.Contains(campo.InnerText) Then
                        Grade.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = campo.InnerText, .HeaderText = campo.InnerText, .Name = campo.InnerText})
                    End If
                Next
                Grade.DataSource = tabela
            Next
        End Sub

    End Class

    Public Class LocalReport

        Public Property ReportPath() As String
        Public ReadOnly Property DataSources() As New Collection(Of ReportDataSource)
        Friend Parametros As New List(Of ReportParameter)

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            Parametros = parameters.ToList
        End Sub

    End Class

    Public Class ReportDataSource

        Public Sub New(ByVal name As String, ByVal dataSourceValue As DataTable)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub

        Public Property Name() As String
        Public Property Value() As Object

    End Class

    Public Class ReportParameter

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Values.Add(value)
        End Sub

        Public Property Name() As String
        Public ReadOnly Property Values() As New List(Of String)

    End Class

End Namespace
