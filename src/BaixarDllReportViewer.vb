' Shows the user instructions for installing the report viewer prerequisites; the code itself
' downloads and installs nothing.
Imports System.IO

Public Class BaixarDllReportViewer

    Private Const FILE_DLL1 As String = "Microsoft.ReportViewer.Common.dll"
    Private Const FILE_DLL2 As String = "Microsoft.ReportViewer.DataVisualization.dll"
    Private Const FILE_DLL3 As String = "Microsoft.SqlServer.Types.dll"

    Public Shared Sub DecideBaixarDll(ByVal erro_number As Integer)
        Dim adr As String
        Dim nomeCompleto, msg As String

        nomeCompleto = My.Application.Info.DirectoryPath
        adr = String.Concat(nomeCompleto, "\", FILE_DLL2)
        ' Only FILE_DLL2 is checked: when it is absent the message also says the library was not
        ' found, otherwise the shorter install reminder below is shown.
        If Not File.Exists(adr) Then
            msg = "Não foi encontrado a dll do gerador de relatório Report Viewer 2012." & vbCrLf & _
              "Você deve instalar os pré-requisitos CLR TYPES SQLServer 2012 e o ReportViewer 2012." & vbCrLf & _
              "Veja link na página de instalação do comanda em www.fendeza.com.br."
            MessageBox.Show(msg, "Report Viewer")

            Exit Sub
        End If

        msg = "Instale os pré-requisitos do gerador de relatórios ReportViewer via site www.fendeza.com.br, página de instalação do aplicativo. Baixe e instale o CLR Types e o ReportViewer."
        MessageBox.Show(msg, "Report Viewer")

        Exit Sub
    End Sub
End Class
