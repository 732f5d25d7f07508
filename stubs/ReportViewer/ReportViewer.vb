' Stand-in for the Microsoft.Reporting.WinForms ReportViewer control (ReportViewer 2012), which has no
' build for Mono/Linux. It does not render the .rdlc layout: it reads the layout named by ReportPath,
' refuses what the real control refuses (a data source or a parameter the layout does not declare, a
' declared parameter or data set left without a value, a field the data set does not declare) and shows
' the report plainly: the layout's text boxes above its table (title first), then its table in a grid
' (the header row as column titles, the detail row's fields formatted as the layout says) and the
' table's total row (Sum of a field) below it.
Imports System.Collections.ObjectModel
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Xml

Namespace Global.Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly mLocalReport As New LocalReport
        Friend ReadOnly Titulo As New Label With {.Dock = DockStyle.Top, .Height = 28, .Font = New Font(FontFamily.GenericSansSerif, 12, FontStyle.Bold), .Name = "Titulo"}
        Friend ReadOnly Cabecalho As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Padding = New Padding(3), .Name = "Cabecalho"}
        Friend ReadOnly Grade As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .AutoGenerateColumns = False, .Name = "Grade"}
        Friend ReadOnly Totais As New Label With {.Dock = DockStyle.Bottom, .AutoSize = True, .Padding = New Padding(3), .Font = New Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold), .Name = "Totais"}

        Private mLayout As XmlDocument
        Private mNs As XmlNamespaceManager

        Public Sub New()
            Controls.Add(Grade)
            Controls.Add(Totais)
            Controls.Add(Cabecalho)
            Controls.Add(Titulo)
        End Sub

        Public ReadOnly Property LocalReport() As LocalReport
            Get
                Return mLocalReport
            End Get
        End Property

        Public Sub RefreshReport()
            mLayout = New XmlDocument
            mLayout.Load(mLocalReport.ReportPath)
            mNs = New XmlNamespaceManager(mLayout.NameTable)
            mNs.AddNamespace("r", mLayout.DocumentElement.NamespaceURI)

            ' Parameters: only declared ones may be set, and a declared one without a default needs a value.
            Dim declarados As New List(Of String)
            For Each p As XmlElement In mLayout.SelectNodes("/r:Report/r:ReportParameters/r:ReportParameter", mNs)
                declarados.Add(p.GetAttribute("Name"))
                If p.SelectSingleNode("r:DefaultValue", mNs) Is Nothing AndAlso Not mLocalReport.Parametros.Any(Function(v) v.Name = p.GetAttribute("Name")) Then
                    Throw New InvalidOperationException(String.Format("The '{0}' parameter is missing a value", p.GetAttribute("Name")))
                End If
            Next
            For Each p As ReportParameter In mLocalReport.Parametros
                If Not declarados.Contains(p.Name) Then
                    Throw New InvalidOperationException(String.Format("An attempt was made to set a report parameter '{0}' that is not defined in this report.", p.Name))
                End If
            Next

            ' Data sources: each one must be a data set of the layout, and each data set needs one.
            For Each fonte As ReportDataSource In mLocalReport.DataSources
                If DataSetLayout(fonte.Name) Is Nothing Then
                    Throw New InvalidOperationException(String.Format("The data source '{0}' is not declared in the report definition.", fonte.Name))
                End If
            Next
            For Each ds As XmlElement In mLayout.SelectNodes("/r:Report/r:DataSets/r:DataSet", mNs)
                If Not mLocalReport.DataSources.Any(Function(f) f.Name = ds.GetAttribute("Name")) Then
                    Throw New InvalidOperationException(String.Format("A data source instance has not been supplied for the data source '{0}'.", ds.GetAttribute("Name")))
                End If
            Next

            ' Text boxes of the body, outside the table, top to bottom: the first is the title.
            Dim textos As New List(Of String)
            For Each caixa As XmlNode In mLayout.SelectNodes("/r:Report/r:Body/r:ReportItems/r:Textbox", mNs)
                textos.Add(Avalia(Valor(caixa)))
            Next
            Titulo.Text = If(textos.Count > 0, textos(0), IO.Path.GetFileNameWithoutExtension(mLocalReport.ReportPath))
            Cabecalho.Text = String.Join(Environment.NewLine, textos.Skip(1))

            Grade.Columns.Clear()
            Grade.DataSource = Nothing
            Totais.Text = String.Empty
            Totais.Visible = False
            Dim tabela As XmlNode = mLayout.SelectSingleNode("/r:Report/r:Body/r:ReportItems/r:Tablix", mNs)
            Dim nomeDados As String = If(tabela Is Nothing, mLocalReport.DataSources.Select(Function(f) f.Name).FirstOrDefault, tabela.SelectSingleNode("r:DataSetName", mNs).InnerText)
            If nomeDados Is Nothing Then Exit Sub
            Dim dados As DataTable = CType(mLocalReport.DataSources.First(Function(f) f.Name = nomeDados).Value, DataTable).Copy
            Dim campos As XmlNode = DataSetLayout(nomeDados)

            If tabela Is Nothing Then
                ' No table in the layout: every field of the data set, as it comes.
                For Each campo As XmlElement In campos.SelectNodes("r:Fields/r:Field", mNs)
                    Coluna(dados, campos, campo.GetAttribute("Name"), "=Fields!" & campo.GetAttribute("Name") & ".Value", Nothing, Nothing, Nothing, 0)
                Next
                Grade.DataSource = dados
                Exit Sub
            End If

            ' The row of the group (details) holds the fields; the rows above are titles, the rows below totals.
            Dim linhas As XmlNodeList = tabela.SelectNodes("r:TablixBody/r:TablixRows/r:TablixRow", mNs)
            Dim membros As XmlNodeList = tabela.SelectNodes("r:TablixRowHierarchy/r:TablixMembers/r:TablixMember", mNs)
            Dim detalhe As Integer = 1
            For i As Integer = 0 To membros.Count - 1
                If membros(i).SelectSingleNode(".//r:Group", mNs) IsNot Nothing Then detalhe = i
            Next
            Dim larguras As XmlNodeList = tabela.SelectNodes("r:TablixBody/r:TablixColumns/r:TablixColumn/r:Width", mNs)
            Dim celulas As XmlNodeList = linhas(detalhe).SelectNodes("r:TablixCells/r:TablixCell", mNs)
            For i As Integer = 0 To celulas.Count - 1
                Dim titulo As String = String.Empty
                If detalhe > 0 Then titulo = Avalia(Valor(linhas(detalhe - 1).SelectNodes("r:TablixCells/r:TablixCell", mNs)(i)))
                Coluna(dados, campos, "Coluna" & i, Valor(celulas(i)), titulo, Estilo(celulas(i), "Format"), Estilo(celulas(i), "TextAlign"), Pixels(larguras(i).InnerText))
            Next
            Grade.DataSource = dados

            ' Total rows: Sum of a field (or a literal), shown below the grid with the column title (none for a column without one).
            Dim total As New List(Of String)
            For l As Integer = detalhe + 1 To linhas.Count - 1
                Dim totalCelulas As XmlNodeList = linhas(l).SelectNodes("r:TablixCells/r:TablixCell", mNs)
                For i As Integer = 0 To totalCelulas.Count - 1
                    Dim expr As String = Valor(totalCelulas(i))
                    Dim soma As Match = Regex.Match(expr, "^=\s*Sum\((.+)\)\s*$", RegexOptions.IgnoreCase)
                    If soma.Success Then
                        If Grade.Columns(i).HeaderText.Length = 0 Then Continue For
                        Dim resultado As Object = dados.Compute("Sum(" & Expressao(soma.Groups(1).Value, campos) & ")", String.Empty)
                        Dim formato As String = Estilo(totalCelulas(i), "Format")
                        Dim texto As String = If(TypeOf resultado Is IFormattable AndAlso formato IsNot Nothing, CType(resultado, IFormattable).ToString(formato, CultureInfo.CurrentCulture), resultado.ToString)
                        total.Add(Grade.Columns(i).HeaderText & ": " & texto)
                    ElseIf Avalia(expr).Length > 0 Then
                        total.Add(Avalia(expr))
                    End If
                Next
            Next
            Totais.Text = String.Join("     ", total)
            Totais.Visible = total.Count > 0
        End Sub

        ''' <summary>A grid column for one cell of the detail row: a field as it is, or a column computed from the expression.</summary>
        Private Sub Coluna(ByVal dados As DataTable, ByVal campos As XmlNode, ByVal nome As String, ByVal expr As String, ByVal titulo As String, ByVal formato As String, ByVal alinhamento As String, ByVal largura As Integer)
            Dim campo As Match = Regex.Match(expr, "^=\s*Fields!(\w+)\.Value\s*$")
            Dim coluna As New DataGridViewTextBoxColumn With {.Name = nome, .HeaderText = If(titulo, nome), .SortMode = DataGridViewColumnSortMode.NotSortable}
            If campo.Success AndAlso dados.Columns.Contains(CampoDados(campo.Groups(1).Value, campos)) Then
                coluna.DataPropertyName = CampoDados(campo.Groups(1).Value, campos)
            ElseIf expr.StartsWith("=") Then
                dados.Columns.Add(nome, GetType(Object), Expressao(expr.Substring(1), campos))
                coluna.DataPropertyName = nome
            Else
                dados.Columns.Add(nome, GetType(String), "'" & expr.Replace("'", "''") & "'")
                coluna.DataPropertyName = nome
            End If
            If formato IsNot Nothing Then coluna.DefaultCellStyle.Format = formato
            If alinhamento = "Right" Then coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If alinhamento = "Center" Then coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If largura > 0 Then coluna.Width = largura
            Grade.Columns.Add(coluna)
        End Sub

        ''' <summary>A report expression over fields as a DataColumn expression: Fields!X.Value becomes [X], &amp; joins text.</summary>
        Private Function Expressao(ByVal expr As String, ByVal campos As XmlNode) As String
            Return Regex.Replace(expr.Trim, "Fields!(\w+)\.Value", Function(m) "[" & CampoDados(m.Groups(1).Value, campos) & "]").Replace("&", "+")
        End Function

        ''' <summary>The data column of a field; a field the data set does not declare is refused, as the real control does.</summary>
        Private Function CampoDados(ByVal campo As String, ByVal campos As XmlNode) As String
            Dim no As XmlNode = campos.SelectSingleNode(String.Format("r:Fields/r:Field[@Name='{0}']/r:DataField", campo), mNs)
            If no Is Nothing Then
                Throw New InvalidOperationException(String.Format("The Value expression refers to the field '{0}'. Report item expressions can only refer to fields within the current dataset scope.", campo))
            End If
            Return no.InnerText
        End Function

        ''' <summary>A text box value: literal text, or an expression of "text" and Parameters!X.Value joined by &amp;.</summary>
        Private Function Avalia(ByVal expr As String) As String
            If Not expr.StartsWith("=") Then Return expr
            Dim texto As New Text.StringBuilder
            For Each parte As Match In Regex.Matches(expr.Substring(1), "\s*(""(?:[^""]|"""")*""|[^&]+)\s*(&|$)")
                Dim termo As String = parte.Groups(1).Value.Trim
                Dim parametro As Match = Regex.Match(termo, "^Parameters!(\w+)\.Value$")
                If termo.StartsWith("""") Then
                    texto.Append(termo.Substring(1, termo.Length - 2).Replace("""""", """"))
                ElseIf parametro.Success Then
                    Dim p As ReportParameter = mLocalReport.Parametros.FirstOrDefault(Function(v) v.Name = parametro.Groups(1).Value)
                    If p IsNot Nothing Then texto.Append(String.Join(", ", p.Values))
                Else
                    texto.Append(termo)
                End If
            Next
            Return texto.ToString
        End Function

        Private Function DataSetLayout(ByVal nome As String) As XmlNode
            Return mLayout.SelectSingleNode(String.Format("/r:Report/r:DataSets/r:DataSet[@Name='{0}']", nome), mNs)
        End Function

        Private Function Valor(ByVal no As XmlNode) As String
            Dim v As XmlNode = no.SelectSingleNode(".//r:TextRun/r:Value", mNs)
            Return If(v Is Nothing, String.Empty, v.InnerText)
        End Function

        Private Function Estilo(ByVal no As XmlNode, ByVal nome As String) As String
            Dim v As XmlNode = no.SelectSingleNode(".//r:Style/r:" & nome, mNs)
            Return If(v Is Nothing, Nothing, v.InnerText)
        End Function

        ''' <summary>An RDL size (2.5cm, 1in, 10mm, 12pt) in screen pixels.</summary>
        Private Shared Function Pixels(ByVal tamanho As String) As Integer
            Dim m As Match = Regex.Match(tamanho.Trim, "^([\d.]+)\s*(cm|mm|in|pt)$")
            If Not m.Success Then Return 0
            Dim n As Double = Double.Parse(m.Groups(1).Value, CultureInfo.InvariantCulture)
            Select Case m.Groups(2).Value
                Case "cm" : n = n / 2.54
                Case "mm" : n = n / 25.4
                Case "pt" : n = n / 72
            End Select
            Return CInt(n * 96)
        End Function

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
