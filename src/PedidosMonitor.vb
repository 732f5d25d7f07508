''' <summary>
''' Prepares and launches PedidosMonitor.exe. Show makes sure the orders folder holds Pedidos.mdb,
''' Pedidos.INI and Pedidos.wav, copying each missing one. It then lets VerificaVersaoExe place a
''' newer copy of the executable there, and finally starts the executable from the application
''' folder with the argument 2. On Error Resume Next in both methods means a failing copy or version
''' read is skipped and the next step still runs.
''' </summary>
Public Class PedidosMonitor


    Public Shared Sub Show()
        On Error Resume Next
        Dim Programa As String = "PedidosMonitor.exe"
        Dim PastaDestino As String = AddPath(m_Inicial.gsPastaBancoDados, "Pedidos")
        ' The default Pedidos folder under gsPastaBancoDados is passed to
        ' AppConfigTrab.LerAppConfig together with the DataBase/pastapedidos key, and the trimmed
        ' result is the folder used.
        PastaDestino = AppConfigTrab.LerAppConfig("DataBase", "pastapedidos", PastaDestino, , "").Trim
        Dim Arquivo As String
        'Verifica se o Banco Existe, caso não exista copia da Aplicação 
        Arquivo = "Pedidos.mdb"
        If System.IO.File.Exists(AddPath(PastaDestino, Arquivo)) = False Then
            ' Source names are relative, so they resolve against the process's current directory,
            ' not the application folder.
            System.IO.File.Copy(Arquivo, AddPath(PastaDestino, Arquivo))
        End If
        'Verifica se o arquivo de configuração Existe, caso não exista copia da Aplicação 
        Arquivo = "Pedidos.INI"
        If System.IO.File.Exists(AddPath(PastaDestino, Arquivo)) = False Then
            System.IO.File.Copy(Arquivo, AddPath(PastaDestino, Arquivo), True)
        End If
        'Verifica se o arquivo de efeito sonoro Existe, caso não exista copia da Aplicação 
        Arquivo = "Pedidos.wav"
        If System.IO.File.Exists(AddPath(PastaDestino, Arquivo)) = False Then
            System.IO.File.Copy(Arquivo, AddPath(PastaDestino, Arquivo), True)
        End If

        'Verifica Versao Pedidos
        VerificaVersaoExe(Programa, PastaDestino)

        Dim File As String = AddPath(My.Application.Info.DirectoryPath, Programa)
        If System.IO.File.Exists(File) Then
            Dim pp As New Process()
            pp.StartInfo.FileName = File
            pp.StartInfo.Arguments = "2"
            pp.Start()
        Else
            MessageBox.Show(String.Format("O Programa de Pedidos no Monitor ({0}) não foi localizado!", Programa), _
                            "Pedidos no Monitor", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Shared Sub VerificaVersaoExe(ByVal ArquivoExe As String, ByVal PastaBancoPedidos As String)
        On Error Resume Next
        Dim fSource As String = AddPath(My.Application.Info.DirectoryPath, ArquivoExe)
        Dim fDestino As String = AddPath(PastaBancoPedidos, ArquivoExe)
        Dim fiInfo As System.Diagnostics.FileVersionInfo
        Dim VerPedidos As String = "0"
        'Se o Arquivo já existir
        If System.IO.File.Exists(fDestino) Then
            fiInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(fDestino)
            VerPedidos = fiInfo.FileVersion
        End If
        Dim VerLocal As String = "1"
        If System.IO.File.Exists(fSource) Then
            fiInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(fSource)
            VerLocal = fiInfo.FileVersion
            Dim vPedidos As Version = Nothing
            Dim vLocal As Version = Nothing
            If Not Version.TryParse(VerPedidos, vPedidos) Then vPedidos = New Version(0, 0)
            ' An unparseable local version never triggers a copy.
            If Version.TryParse(VerLocal, vLocal) AndAlso vLocal > vPedidos Then
                System.IO.File.Copy(fSource, fDestino, True)
            End If
        End If
    End Sub

End Class
