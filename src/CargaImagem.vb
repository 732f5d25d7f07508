''' <summary>
''' Fills WinForms ImageLists with pictures named in the database: group and product icons, waiter
''' photos, and a fixed set of account-state images. The two database loaders open their own
''' connection without showing failures, read the file names and hand the rows to PreencheImageList.
''' PreencheImageList searches up to four folders in turn and keys each image by its lower-cased
''' file name. The account loader repeats the same folder search itself but pairs caller-supplied
''' file names with fixed keys. Errors are swallowed or shown in a message box, not raised to the
''' caller.
''' </summary>
Public Class CargaImagem

    Public Shared Sub CarregaImagemListaProdutos(ByRef ImageList1 As System.Windows.Forms.ImageList)
        Try
            Dim cn As OleDb.OleDbConnection = Nothing
            If Conexao.AbreConexaoBancoDados(cn, False) Then
                ' Only the product loader clears the list first, so group and product icons are
                ' rebuilt together; the waiter loader appends to whatever is there.
                ImageList1.Images.Clear()
                Dim SQL As String
                Dim dt As DataTable

                SQL = "SELECT DISTINCT Icone_Grupo AS Icone FROM Grupos " & _
                          "WHERE TRIM(Icone_Grupo) <> ''"
                dt = GetDataTable(cn, SQL)
                ' Group icons go in first; a product icon with the same file name is then skipped
                ' by the ContainsKey test in PreencheImageList.
                PreencheImageList(ImageList1, dt, "\imgProd\")

                dt.Clear()
                SQL = "SELECT DISTINCT Icone_Produto AS Icone FROM Produtos " & _
                          "WHERE TRIM(Icone_Produto) <> ''"
                dt = GetDataTable(cn, SQL)
                PreencheImageList(ImageList1, dt, "\imgProd\")

                dt.Dispose()
                cn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "CargaImagem.CarregaImagemListaProdutos")
        End Try
    End Sub

    Public Shared Sub CarregaImagemFotoGarcons(ByRef ImageList1 As System.Windows.Forms.ImageList)
        Try
            Dim cn As OleDb.OleDbConnection = Nothing
            If Conexao.AbreConexaoBancoDados(cn, False) Then
                ' Rows with Id_Garcom of zero or less, or with a blank photo name, are left out.
                Dim SQL As String = _
                  "SELECT Foto FROM Garcons WHERE Id_Garcom > 0 AND TRIM(Foto) <> ''"
                Dim dt As DataTable = GetDataTable(cn, SQL)
                PreencheImageList(ImageList1, dt, "\imgGarc\")

                dt.Clear()
                dt.Dispose()
                cn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "CargaImagem.CarregaImagemFotoGarcons")
        End Try
    End Sub

    Private Shared Sub PreencheImageList(ByRef ImageList1 As System.Windows.Forms.ImageList, dt As DataTable, _
                                                                        subpasta As String)
        Dim strImage As String
        Dim I As Integer
        Dim ID_Imagem As String
        Dim Diretorio As String
        Dim T As Boolean

        ' Folders are tried in order: work folder plus subpasta, database folder plus subpasta,
        ' Ambiente.DiretorioTrabalho plus subpasta, then the bare database folder; the search
        ' stops at the first that exists, even if none of the files are in it.
        Diretorio = AddPath(gsPastaTrabalho, subpasta)
        T = True
        I = 0
        Do
            If IO.Directory.Exists(Diretorio) Then
                For Each dr As DataRow In dt.Rows
                    ' The key is the trimmed, lower-cased file name, so "Cafe.PNG " and "cafe.png"
                    ' load only once.
                    ID_Imagem = dr.Item(0).ToString.Trim.ToLower
                    If ID_Imagem.Length > 0 Then
                        strImage = Diretorio & ID_Imagem
                        If IO.File.Exists(strImage) Then
                            ' A file that exists but cannot be read as an image is skipped
                            ' silently.
                            Try
                                If Not ImageList1.Images.ContainsKey(ID_Imagem) Then
                                    ImageList1.Images.Add( _
                                            ID_Imagem, Image.FromFile(strImage.Replace("\"c, IO.Path.DirectorySeparatorChar)))
                                End If
                            Catch ex As Exception
                                'nop, 
                            End Try
                        End If
                    End If
                Next

                T = True
            Else
                If I = 0 Then
                    Diretorio = AddPath(gsPastaBancoDados, subpasta)
                ElseIf I = 1 Then
                    Diretorio = AddPath(Ambiente.DiretorioTrabalho, subpasta)
                ElseIf I = 2 Then
                    Diretorio = AddPath(gsPastaBancoDados, String.Empty)
                End If
                T = False
            End If
            I += 1
        Loop Until T Or I = 4
    End Sub

    Public Shared Sub CarregaImagemListaContas(ByRef ImageList1 As System.Windows.Forms.ImageList, ByRef aFileName As String())
        ' Any failure, such as aFileName having fewer than seven entries or an unreadable file,
        ' moves on to the next statement, so that image is skipped.
        On Error Resume Next
        Dim cnt As Integer
        Dim Diretorio As String
        Dim Itens() As String
        Dim arq As String
        Dim T As Boolean
        Dim i As Integer

        Diretorio = AddPath(gsPastaTrabalho, "\imgCmd\")
        T = True
        cnt = 0
        Do
            If IO.Directory.Exists(Diretorio) Then
                ' Keys are paired with aFileName by position: aFileName(0) supplies "fechada" and
                ' aFileName(6) supplies "imprimir".
                Itens = New String() {"fechada", "aberta", "operacao", "impressa", "impressa2", _
                                      "alerta", "imprimir"}
                For i = 0 To Itens.Length - 1
                    arq = Diretorio & aFileName(i)
                    If IO.File.Exists(arq) Then
                        ' The old image is removed only when a replacement file exists, so a
                        ' missing file leaves the list's current image under that key.
                        ImageList1.Images.RemoveByKey(Itens(i))
                        ImageList1.Images.Add(Itens(i), Image.FromFile(arq.Replace("\"c, IO.Path.DirectorySeparatorChar)))
                    End If
                Next i
                T = True
            Else
                If cnt = 0 Then
                    Diretorio = AddPath(gsPastaBancoDados, "\imgCmd\")
                ElseIf cnt = 1 Then
                    Diretorio = AddPath(Ambiente.DiretorioTrabalho, "\imgCmd\")
                ElseIf cnt = 2 Then
                    Diretorio = AddPath(gsPastaBancoDados, String.Empty)
                End If
                T = False
            End If
            cnt += 1
        Loop Until T Or cnt = 4
    End Sub

End Class
