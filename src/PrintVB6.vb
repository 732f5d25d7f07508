Imports System.IO
Imports System.Drawing.Printing

''' <summary>
''' Hands text to PrintCupom.exe in the application folder. Blank lines and spaces stand in for
''' margins.
''' </summary>
Public Class PrintVB6
    Public Shared Function Imprime(ByVal texto As String, _
                             ByVal impressora As String, _
                             Optional ByVal font As String = "Courier New", _
                             Optional ByVal fontsize As Single = 8, _
                             Optional ByVal fontStilo As Integer = FontStyle.Regular, _
                             Optional ByVal margemsuperior As Integer = 0, _
                             Optional ByVal margemesquerda As Integer = 0, _
                             Optional ByVal modoimpressao As Boolean = True, _
                             Optional ByVal printquality As Short = PrinterResolutionKind.High) As Boolean
        ' Turns False when the helper is missing or an exception occurs. The
        ' helper's printing is never awaited.
        Dim retorno As Boolean = True
        'tenta simular a disposição de MARGEM SUPERIOR /ESQUERDA
        'net nao dipoe de comandos de impressão para margens
        'convertendo umas avaliações antigas aqui no meu pc com vb6
        '4,6 caractesres classic ( linha acima ) = 1 caracter ( linha acima) net
        'caracter 0,0142 tamanho classic parece ser 2,8 vezes menod que o net
        Try
            If margemsuperior > 0 Then
                ''converter a posição acima em caracteres
                ''admitindo por perto uma linha acima (CHR13 + CHR 10 por exemplo) classc Ë = 4,6 linhas (acima) net
                ''4,6 é cerca de 3 linhas acima
                margemsuperior = margemsuperior / 4.6
                'alterar na mão para uma posição qualquer, esse é o trecho de código responsável pela margem superior
                While margemsuperior > 0


                    texto = vbNewLine & texto
                    margemsuperior -= 1
                End While

            End If
            If margemesquerda > 0 Then
                texto = MargemLeft(texto:=texto, margem:=margemesquerda)
            End If

        Catch ex As Exception

        End Try
        'classic classic
        Dim separador As String = "|" & ChrW(216) & "|"
        Try

            Dim exe As String = "\PrintCupom.exe"
            ' The fields are text, printer, font, size, "0" and quality, joined by the separator.
            ' The size uses the current culture, so 8.5 may become "8,5".
            Dim arquivo As String = " " & separador & texto & separador & impressora & separador & font & separador & fontsize.ToString & separador & "0" & separador & CInt(printquality)

            Dim caminho As String = My.Application.Info.DirectoryPath & exe
            If File.Exists(caminho) Then
                Using processo As Process = Process.Start(caminho, arquivo)
                End Using
            Else
                MessageBox.Show("O aplicativo auxiliar para imprimir via objeto Printer do VB 6.0 não foi localizado!", "PrintCupom.exe", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                retorno = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erro imprimir cupom via VB 6.0")
            retorno = False
        End Try
        Return retorno
    End Function

    Private Shared Function MargemLeft(texto As String, margem As Integer) As String
        Dim espacao As String
        ' CInt rounds half to even. For example, 14 gives 5 spaces and 7 gives 2.
        margem = CInt(margem / 2.8)
        espacao = Space(margem)
        ' Only CRLF breaks get indented. TrimEnd then drops trailing blank lines and their added
        ' spaces.
        texto = texto.Replace(Environment.NewLine, Environment.NewLine & espacao)
        texto = espacao & texto.TrimEnd
        Return texto
    End Function
End Class
