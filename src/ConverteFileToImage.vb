' Loads an image by file name from a subfolder of the working folder, trying the database folder
' instead when that subfolder does not exist. A resource image is the fallback result, and any
' exception is shown in a message box rather than raised.
Option Strict On
Option Explicit On
Imports System.IO
Imports System.Drawing.Imaging
Public Class ConverteFileToImage
    Public Shared Function Converte(ByVal fileName As String, ByVal pasta_esp As String) As Image
        ' Returned unchanged for a blank name, a file that is not found, or a failed load.
        Dim image As Image = My.Resources.Comanda

        Try
            Dim file As String
            Dim caminho As String
            Dim pasta As String

            fileName = fileName.Trim()
            If fileName.Length > 0 Then

                pasta = Oper_Diversas.AddPath(m_Inicial.gsPastaTrabalho, pasta_esp)

                'Se essa primeira subpasta não exitir, busca no diretorio banco_dados
                'pasta pois  as imagens podem ser coloadas diretamente nesta pasta
                Dim contador As Integer
                contador = 0
                Dim Continua As Boolean = True
                ' At most two passes: any folder that exists ends the loop, even if the file is
                ' not in it.
                Do
                    contador = contador + 1

                    If Directory.Exists(pasta) = True Then
                        file = pasta & fileName
                        If System.IO.File.Exists(file) Then

                            image = Image.FromFile(file.Replace("\"c, IO.Path.DirectorySeparatorChar))
                        End If
                        Continua = True
                    Else
                        pasta = Oper_Diversas.AddPath(m_Inicial.gsPastaBancoDados, "\")
                        Continua = False
                    End If
                Loop Until Continua = True Or contador > 1
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Converte Imagem")
        End Try

        Return image
    End Function

End Class
