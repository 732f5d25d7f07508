''' <summary>
''' Dialog that edits the account board's background colour, the default image width and height, and
''' seven image file names, one per account state. The caller sets the properties before showing it.
''' On Shown the values fill the text boxes, the colour paints the button and picture boxes, and
''' each file is loaded into its picture box. Clicking a picture box opens a file picker, copies the
''' chosen file into the imgCmd work folder, shows it and stores its bare name. Colour and image
''' names are written to the fields as soon as they are chosen, while the sizes change only on
''' Apply, which closes with OK.
''' </summary>
Public Class frmConfigQuadroCtas

    ' Tamanho minimo da imagem.
    Private Const kMenorTamImg As Integer = 20

    ' Arquivos disponibilizados na tela.
    Private Enum IdxArq
        ''' <summary>
        ''' Each value is both the picture box index (0 is PictureBox1, 6 is PictureBox7) and the
        ''' key that LerPropriedade and AtribuiPropriedade use to pick the matching image field.
        ''' </summary>
        x_ImgFechada = 0
        x_ImgAberta = 1
        x_ImgOperacao = 2
        x_ImgImpressa = 3
        x_ImgImpressa2 = 4
        x_ImgAlerta = 5
        x_ImgFecharConta = 6
    End Enum

#Region "Propriedades trabalhadas na tela."

    ''' <summary>
    ''' The colour is kept as text in the comma-separated form of this default, and Oper_Color
    ''' converts it to and from a Color.
    ''' </summary>
    Private _CorFundoQuadro As String = "0,0,0"

    Public Property CorFundoQuadro() As String
        Get
            Return _CorFundoQuadro
        End Get
        Set(ByVal value As String)
            _CorFundoQuadro = value
        End Set
    End Property

    ''' <summary>
    ''' Width and height start at 48, and after Apply they are never below kMenorTamImg.
    ''' </summary>
    Private _LarguraImagem As Integer = 48

    Public Property LarguraImagem() As Integer
        Get
            Return _LarguraImagem
        End Get
        Set(ByVal value As Integer)
            _LarguraImagem = value
        End Set
    End Property

    Private _AlturaImagem As Integer = 48

    Public Property AlturaImagem() As Integer
        Get
            Return _AlturaImagem
        End Get
        Set(ByVal value As Integer)
            _AlturaImagem = value
        End Set
    End Property

    ''' <summary>
    ''' The image fields hold bare file names, not paths; the folder is prepended only when the file
    ''' is loaded.
    ''' </summary>
    Private _ImgCtaFechada As String

    Public Property ImagemContaFechada() As String
        Get
            Return _ImgCtaFechada
        End Get
        Set(ByVal value As String)
            _ImgCtaFechada = value
        End Set
    End Property

    Private _ImgCtaAberta As String

    Public Property ImagemContaAberta() As String
        Get
            Return _ImgCtaAberta
        End Get
        Set(ByVal value As String)
            _ImgCtaAberta = value
        End Set
    End Property

    Private _ImgCtaOperacao As String

    Public Property ImagemContaOperacao() As String
        Get
            Return _ImgCtaOperacao
        End Get
        Set(ByVal value As String)
            _ImgCtaOperacao = value
        End Set
    End Property

    Private _ImgCtaImpressa As String

    Public Property ImagemContaImpressa() As String
        Get
            Return _ImgCtaImpressa
        End Get
        Set(ByVal value As String)
            _ImgCtaImpressa = value
        End Set
    End Property

    Private _ImgCtaImpressa2 As String

    Public Property ImagemContaImpressa2() As String
        Get
            Return _ImgCtaImpressa2
        End Get
        Set(ByVal value As String)
            _ImgCtaImpressa2 = value
        End Set
    End Property

    Private _ImgCtaAlerta As String

    Public Property ImagemContaAlerta() As String
        Get
            Return _ImgCtaAlerta
        End Get
        Set(ByVal value As String)
            _ImgCtaAlerta = value
        End Set
    End Property

    Private _ImgCtaFechar As String

    Public Property ImagemContaFechar() As String
        Get
            Return _ImgCtaFechar
        End Get
        Set(ByVal value As String)
            _ImgCtaFechar = value
        End Set
    End Property

#End Region

#Region "Eventos de controles"

    Private Sub frmConfigQuadroCtas_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        LarguraImagemCta_TextBox.Text = _LarguraImagem.ToString
        AlturaImagemCta_TextBox.Text = _AlturaImagem.ToString

        ' The colour string is parsed only here; later picks from the colour dialog pass a Color
        ' directly to AtribuiCoresFundo.
        Dim lCorFundo As Color = Oper_Color.ConverteRGBColor(_CorFundoQuadro)
        Me.AtribuiCoresFundo(lCorFundo)

        ' Apresenta as imagens selecionadas.
        For lIdx As Integer = 0 To 6
            ' For indices 0 to 6, this reads the stored name, looks for the file in the folders,
            ' and puts the result in the matching picture box. A missing file keeps the box's
            ' current image, but if neither folder exists the box is cleared.
            AtribuiImagem(LerArquivoImagem(LerPropriedade(lIdx), lIdx), lIdx)
        Next

    End Sub

    Private Sub Aplicar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aplicar_Button.Click

        ' Atribui novo tamanho padrao.
        _LarguraImagem = Converte.CToInt(LarguraImagemCta_TextBox.Text, 0)
        ' Any result under kMenorTamImg is raised to it, so 0 or 15 becomes 20 while 64 is kept.
        _AlturaImagem = Converte.CToInt(AlturaImagemCta_TextBox.Text, 0)

        ' Caso nao tenha havido o preenchimento colocamos tamanho padrao.
        If _LarguraImagem < kMenorTamImg Then
            _LarguraImagem = kMenorTamImg
        End If

        If _AlturaImagem < kMenorTamImg Then
            _AlturaImagem = kMenorTamImg
        End If

        ' Ajustes para saida.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click

        ' Only the sizes wait for Apply. Colour and image names were already stored when picked,
        ' so Cancel leaves those changes in the properties.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub ColorContas_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorQuadroCta_Button.Click

        Dim MColorDialog As New ColorDialog()

        If MColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The colour is saved in the same text form that Shown parses, then the button and
            ' picture boxes are repainted.
            _CorFundoQuadro = Oper_Color.RGBConverter(MColorDialog.Color)
            AtribuiCoresFundo(MColorDialog.Color)
        End If

    End Sub

    Private Sub PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click _
                                                                                                    , PictureBox2.Click _
                                                                                                    , PictureBox3.Click _
                                                                                                    , PictureBox4.Click _
                                                                                                    , PictureBox5.Click _
                                                                                                    , PictureBox6.Click _
                                                                                                    , PictureBox7.Click

        Dim lsArquivo As String
        Dim lIdx As Integer
        ' The sender's Tag must hold its index as a number, and that index picks both the property
        ' to read and the picture box to refresh.
        lIdx = CInt(CType(sender, PictureBox).Tag)
        lsArquivo = LerPropriedade(lIdx)
        ' The current name is passed so the file dialog opens with it preselected.
        SelecionaDiretorio(lsArquivo, lIdx)

    End Sub

    ' Trata tamanho de imagem.
    Private Sub SomenteNumero_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LarguraImagemCta_TextBox.KeyPress, AlturaImagemCta_TextBox.KeyPress
        With e
            Dim lChar As Char = .KeyChar
            ' The typed character goes through SoNumero, and whatever comes back in lChar is
            ' written to KeyChar, so that helper decides what reaches the text box.
            Call Oper_Diversas.SoNumero(lChar, 0, "")
            .KeyChar = lChar
        End With
    End Sub

#End Region

#Region "Gerencia de Imagens"

    Private Sub AtribuiCoresFundo(ByVal cor As Color)

        Me.CorQuadroCta_Button.BackColor = cor

        Me.PictureBox1.BackColor = cor
        Me.PictureBox2.BackColor = cor
        Me.PictureBox3.BackColor = cor
        Me.PictureBox4.BackColor = cor
        Me.PictureBox5.BackColor = cor
        Me.PictureBox6.BackColor = cor
        Me.PictureBox6.BackColor = cor
        Me.PictureBox7.BackColor = cor

    End Sub

    ''' <summary>
    ''' An index outside 0 to 6 matches no case and yields an empty string.
    ''' </summary>
    Private Function LerPropriedade(ByVal indice As Integer) As String
        Dim lFileName As String = String.Empty
        Select Case indice
            Case IdxArq.x_ImgFechada
                lFileName = _ImgCtaFechada
            Case IdxArq.x_ImgAberta
                lFileName = _ImgCtaAberta
            Case IdxArq.x_ImgOperacao
                lFileName = _ImgCtaOperacao
            Case IdxArq.x_ImgImpressa
                lFileName = _ImgCtaImpressa
            Case IdxArq.x_ImgImpressa2
                lFileName = _ImgCtaImpressa2
            Case IdxArq.x_ImgAlerta
                lFileName = _ImgCtaAlerta
            Case IdxArq.x_ImgFecharConta
                lFileName = _ImgCtaFechar
        End Select
        Return lFileName
    End Function

    ''' <summary>
    ''' An index outside 0 to 6 changes no field.
    ''' </summary>
    Private Sub AtribuiPropriedade(ByVal filename As String, ByVal indice As Integer)

        Select Case indice
            Case IdxArq.x_ImgFechada
                _ImgCtaFechada = filename
            Case IdxArq.x_ImgAberta
                _ImgCtaAberta = filename
            Case IdxArq.x_ImgOperacao
                _ImgCtaOperacao = filename
            Case IdxArq.x_ImgImpressa
                _ImgCtaImpressa = filename
            Case IdxArq.x_ImgImpressa2
                _ImgCtaImpressa2 = filename
            Case IdxArq.x_ImgAlerta
                _ImgCtaAlerta = filename
            Case IdxArq.x_ImgFecharConta
                _ImgCtaFechar = filename
        End Select

    End Sub

    ''' <summary>
    ''' An index outside 0 to 6 leaves every picture box unchanged.
    ''' </summary>
    Private Sub AtribuiImagem(ByVal imagem As Image, ByVal indice As Integer)
        Select Case indice
            Case 0
                PictureBox1.Image = imagem
            Case 1
                PictureBox2.Image = imagem
            Case 2
                PictureBox3.Image = imagem
            Case 3
                PictureBox4.Image = imagem
            Case 4
                PictureBox5.Image = imagem
            Case 5
                PictureBox6.Image = imagem
            Case 6
                PictureBox7.Image = imagem
        End Select
    End Sub

    ''' <summary>
    ''' Returns whatever the picture box shows now: the designer's image before any load, otherwise
    ''' the last image assigned. It serves as the fallback when a file is missing, and an
    ''' out-of-range index gives Nothing.
    ''' </summary>
    Private Function ImagemPicBoxInicial(ByVal indice As Integer) As Image
        Dim lImagem As Image = Nothing
        Select Case indice
            Case 0
                lImagem = PictureBox1.Image
            Case 1
                lImagem = PictureBox2.Image
            Case 2
                lImagem = PictureBox3.Image
            Case 3
                lImagem = PictureBox4.Image
            Case 4
                lImagem = PictureBox5.Image
            Case 5
                lImagem = PictureBox6.Image
            Case 6
                lImagem = PictureBox7.Image
        End Select
        Return lImagem
    End Function

    Private Function LerArquivoImagem(ByVal filename As String, ByVal indice As Integer) As Image

        Dim lImagem As Image = Nothing
        Dim lIdxDir As Integer
        ' The first pass looks in imgCmd under the work folder. The database folder is tried on
        ' the second pass only if imgCmd does not exist.
        Dim lsImgPath As String = Oper_Diversas.AddPath(m_Inicial.gsPastaTrabalho, "\imgCmd\")
        Dim lSeImagens As Boolean = True

        For lIdxDir = 0 To 1

            If System.IO.Directory.Exists(lsImgPath) Then

                ' A Nothing or empty name leaves just the folder path here. File.Exists is false
                ' for a folder, so the fallback image is used.
                filename = lsImgPath + filename

                If System.IO.File.Exists(filename) Then
                    ' Backslashes are replaced with the platform separator before the image is
                    ' loaded.
                    lImagem = Image.FromFile(filename.Replace("\"c, IO.Path.DirectorySeparatorChar))
                Else
                    ' A missing file in the first existing folder ends the search without trying
                    ' the other folder.
                    lImagem = Me.ImagemPicBoxInicial(indice)
                End If

                lSeImagens = True

            Else
                lsImgPath = Oper_Diversas.AddPath(m_Inicial.gsPastaBancoDados, "\")
                lSeImagens = False
            End If

            If lSeImagens Or lIdxDir > 1 Then
                Exit For
            End If

        Next

        ' Nothing when neither folder exists, which clears the picture box when assigned.
        Return lImagem

    End Function

    Private Sub SelecionaDiretorio(ByRef arquivo As String, ByVal indice As Integer)

        ' Any error in the dialog, the copy or the display is skipped, and execution continues
        ' with the next statement.
        On Error Resume Next

        Dim lFolderBrowserDialog As New OpenFileDialog
        ' Copies go into the same imgCmd folder that loading searches first.
        Dim lPasta As String = Oper_Diversas.AddPath(m_Inicial.gsPastaTrabalho, "\imgCmd\")
        Dim lContador As Integer
        With lFolderBrowserDialog
            .Title = My.Resources.ALL_MSG_SELECIONE_ARQUIVO
            .InitialDirectory = lPasta
            .Filter = "Arquivos (*.png;*.ico;*.jpg)|*.png;*.ico;*.jpg|Todos Arquivos (*.*)|*.*"
            .FileName = arquivo
            .ShowReadOnly = False
            ' With CheckFileExists off, a typed name that does not exist is also accepted.
            .CheckFileExists = False
            .CheckPathExists = True
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                lContador = .FileName.LastIndexOf("\"c)
                ' Keeps only the name after the last backslash, e.g. "C:\Imgs\mesa.png" has its
                ' last backslash at 7, so the stored name is "mesa.png".
                arquivo = .FileName.Substring(lContador + 1)
                ' The chosen file is passed to TransfereArquivo with a destination of the same
                ' name inside imgCmd.
                m_Inicial.TransfereArquivo(.FileName, lPasta & arquivo)
                ApresentaImagem(arquivo, indice)
                ' This runs after ApresentaImagem, so the chosen name is stored even when
                ' ApresentaImagem cleared the field because the file was not found.
                AtribuiPropriedade(arquivo, indice)
            End If
        End With
    End Sub

    Private Sub ApresentaImagem(ByVal fileName As String, ByVal indice As Integer)

        Try

            fileName = fileName.Trim

            ' A blank name leaves both the picture box and the field untouched.
            If fileName.Length > 0 Then

                Dim lImagem As Image
                Dim lIdxDir As Integer
                Dim lsImgPath As String = Oper_Diversas.AddPath(m_Inicial.gsPastaTrabalho, "\imgCmd\")
                Dim lSeImagens As Boolean = True

                For lIdxDir = 0 To 1

                    If System.IO.Directory.Exists(lsImgPath) Then

                        ' Uses the same folder order as LerArquivoImagem: imgCmd first, and the
                        ' database folder only if imgCmd does not exist.
                        fileName = lsImgPath + fileName

                        If System.IO.File.Exists(fileName) Then
                            lImagem = Image.FromFile(fileName.Replace("\"c, IO.Path.DirectorySeparatorChar))
                            AtribuiImagem(lImagem, indice)

                        Else
                            AtribuiImagem(Me.ImagemPicBoxInicial(indice), indice)
                            ' When the file is missing, the box keeps its current image and the
                            ' field is cleared.
                            AtribuiPropriedade(String.Empty, indice)
                        End If

                        lSeImagens = True

                    Else
                        lsImgPath = Oper_Diversas.AddPath(m_Inicial.gsPastaBancoDados, "\")
                        lSeImagens = False
                    End If

                    If lSeImagens Or lIdxDir > 1 Then
                        Exit For
                    End If

                Next

            End If

        Catch excpt As Exception
            ' Errors such as an unreadable image file are shown with the method name as the
            ' caption, and the dialog stays open.
            MessageBox.Show(excpt.Message, "frmConfigQuadroCtas.ApresentaImagem")
        End Try

    End Sub

#End Region

End Class
