Imports System.Drawing
Imports System.IO
Imports System.Drawing.Printing

''' <summary>
''' Prints _texto to a named printer with System.Drawing.Printing, either in one draw call or line
''' by line across pages. It owns and disposes the font it holds.
''' </summary>
Public Class PrintDoc
    Implements System.IDisposable

    ''' <summary>
    ''' numero de bytes alocados para o texto
    ''' que será impresso
    ''' </summary>
    ''' <remarks></remarks>
    Const kCapacity As Integer = 240

    ''' <summary>
    ''' utilizado para a leitura do texto externo
    ''' </summary>
    ''' <remarks></remarks>
    Dim streamToPrint As StreamReader

    'propriedades a serem setadas apos inicializar a classe
    Private _fonte As Font = New Font("Courier New", 8)
    Private _printer As String = Nothing
    Private _texto As String = Nothing

    Private _papername As String = String.Empty
    Private _paperleft As Integer = 0
    Private _papertop As Integer = 0
    Private _paperbottom As Integer = 0
    Private _paperwidth As Integer = 0
    Private _paperheight As Integer = 0
    ''' <summary>
    ''' False draws the whole text at once on a single page. True draws it line by line and asks for
    ''' more pages.
    ''' </summary>
    Private _modoimpressao As Boolean = False

    Public WriteOnly Property TextToPrint() As String
        Set(ByVal value As String)
            _texto = value
        End Set
    End Property
    Public WriteOnly Property PrinterFont() As Font
        Set(ByVal value As Font)
            If _fonte IsNot Nothing AndAlso _fonte IsNot value Then _fonte.Dispose()
            _fonte = value
        End Set
    End Property
    Public WriteOnly Property PrinterName() As String
        Set(ByVal value As String)
            _printer = value
        End Set
    End Property

    Public WriteOnly Property PaperName() As String
        Set(ByVal value As String)
            ' A name of only spaces becomes empty, so no custom paper is set. A Nothing value
            ' throws here.
            _papername = value.Trim
        End Set
    End Property
    Public WriteOnly Property PaperTop() As Integer
        Set(ByVal value As Integer)
            _papertop = value
        End Set
    End Property
    Public WriteOnly Property PaperBottom() As Integer
        Set(ByVal value As Integer)
            _paperbottom = value
        End Set
    End Property
    Public WriteOnly Property PaperLeft() As Integer
        Set(ByVal value As Integer)
            _paperleft = value
        End Set
    End Property
    Public WriteOnly Property PaperWidth() As Integer
        Set(ByVal value As Integer)
            _paperwidth = value
        End Set
    End Property
    Public WriteOnly Property PaperHeight() As Integer
        Set(ByVal value As Integer)
            _paperheight = value
        End Set
    End Property

    Public WriteOnly Property ModoImpressao() As Boolean
        Set(ByVal value As Boolean)
            _modoimpressao = value
        End Set
    End Property

    Public Sub New()
        If _fonte Is Nothing Then
            _fonte = New Font("Courier New", 8)
        End If
    End Sub
    ''' <summary>
    ''' imprime o conteudo do texto.
    ''' </summary>
    ''' <param name="texto"></param>
    ''' <returns>false caso ocorram erros 
    ''' durante a preparação da impressão
    ''' do documento, true caso contrário</returns>
    ''' <remarks></remarks>
    Public Function PrintDocument(Optional ByVal texto As String = Nothing) As Boolean
        Dim blnRetorno As Boolean = True
        'aqui coletaremos informações sobre 
        'a impressão
        If texto IsNot Nothing Then
            ' Passing Nothing reprints the text set earlier through TextToPrint.
            _texto = texto
        End If
        Try

            'o objeto printdocument representa o equipamento
            'físico utilizado para impressão
            Dim pd As New Printing.PrintDocument

            'diz ao documento qual é a impressora a ser utilizada
            pd.PrinterSettings.PrinterName = _printer


            'setando informacoes sobre a impressora

            'diz ao documento qual é o papel que será usado para impressão
            If _papername <> String.Empty AndAlso _papername IsNot Nothing Then _
     pd.DefaultPageSettings.PaperSize = Me.PapelPersonalizado(_papername, _paperwidth, _paperheight)


            ' Margins are in hundredths of an inch. The right margin keeps the printer default.
            pd.DefaultPageSettings.Margins.Left = _paperleft
            pd.DefaultPageSettings.Margins.Top = _papertop
            pd.DefaultPageSettings.Margins.Bottom = _paperbottom

            '-------------------------------
            'dispara o metodo PrintPage que realmente envia
            'o documento para a impressora

            AddHandler pd.PrintPage, AddressOf Me.pd_PrintPage
            ' Raises PrintPage once per page until a handler sets HasMorePages to False.
            pd.Print()

        Catch ex As Exception
            blnRetorno = False
            ' Shows a message box and returns False. True only means no exception reached this
            ' method.
            System.Windows.Forms.MessageBox.Show("erro imprimir: " & ex.Message, "PrintDocument")
        Finally
        End Try
        Return blnRetorno
    End Function
    ''' <summary>
    ''' metodo que trata o evento print page
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="ev">fornece informações
    ''' sobre a página impressa</param>
    ''' <remarks></remarks>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)

        'obtendo informações sobre a 
        'impressão das paginas

        Dim sf As New StringFormat()
        sf.Trimming = StringTrimming.Character

        If _modoimpressao = False Then
            ' Drawn from the top left of the margins with no layout rectangle, so text below the
            ' page bottom is not carried to another page.
            ev.Graphics.DrawString(_texto, _fonte, _
            Brushes.Black, ev.MarginBounds.Left, _
            ev.MarginBounds.Top, sf)
            ev.HasMorePages = False
        Else

            Dim yPos As Single = 0.0
            Dim linhasPorPagina As Single

            Dim leftMargin As Single = ev.MarginBounds.Left
            Dim topMargin As Single = ev.MarginBounds.Top
            Dim lineHeight As Single

            ' The height comes from the printer's Graphics, so the number of lines per page
            ' changes with the device.
            lineHeight = _fonte.GetHeight(ev.Graphics)
            'modo classico
            linhasPorPagina = 1000

            ' imprime cada linha do texto.

            Dim I As Integer = 0
            Dim linha As String = Nothing
            ' For example, a margin height of 900 and a line height of 12 give 75 lines.
            linhasPorPagina = ev.MarginBounds.Height / lineHeight

            Do While I < linhasPorPagina

                'obtem a linha de texto
                linha = Oper_String.PrimeiraLinha(_texto)
                ' Nothing means the text is used up, so the page can end before it is full.
                If linha Is Nothing Then Exit Do
                ' For example, top 10, line height 12 and I = 3 give y = 46.
                yPos = topMargin + (I * lineHeight)

                'imprime segmentos de texto
                ev.Graphics.DrawString(linha, _fonte, Brushes.Black, leftMargin, _
                                yPos, sf)
                I += 1
            Loop

            ' A line still held here means the page filled, so another PrintPage call is
            ' requested.
            If linha IsNot Nothing Then

                'informa ao objeto que ainda existem páginas para serem impressas
                ev.HasMorePages = True
            Else
                'sinal de fim do documento
                ev.HasMorePages = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' cria um papel personalizado
    ''' </summary>
    ''' <param name="NomePapel"></param>
    ''' <param name="Largura"></param>
    ''' <param name="Altura"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function PapelPersonalizado(ByVal NomePapel As String, ByVal Largura As Integer, ByVal Altura As Integer) As System.Drawing.Printing.PaperSize
        Try
            ' Width and height are in hundredths of an inch. On failure a message is shown and
            ' Nothing is returned.
            Return New Printing.PaperSize(NomePapel, Largura, Altura)
        Catch ex As Exception
            Call MessageBox.Show(ex.Message, ex.Source, MessageBoxButtons.OK)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' This also disposes a font passed in through PrinterFont, so the caller must not reuse it
    ''' afterwards.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            _fonte.Dispose()
        End If
    End Sub
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Me.Dispose(True)
        ' Take yourself off the Finalization queue 
        ' to prevent finalization code for this object
        ' from executing a second time.
        GC.SuppressFinalize(Me)
    End Sub

End Class
