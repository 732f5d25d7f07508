''' <summary>
''' Leitura e gravação das chaves de configuração através de AppSettings.ConfigSettings.
''' PastaTrabalho = True usa "&lt;pasta de trabalho&gt;\Comanda.exe1.config" (a pasta pode ser
''' trocada pelo argumento Pasta); False usa o .config do próprio executável.
''' </summary>
Public Module AppConfigTrab

    Public Function LerAppConfig(ByVal Secao As String, ByVal Chave As String, ByVal ValorPadrao As String, _
                                 Optional ByVal PastaTrabalho As Boolean = True, Optional ByVal Pasta As String = "") As String
        Return Configuracao(PastaTrabalho, Pasta).LerChave(Secao, Chave, ValorPadrao)
    End Function

    Public Sub SalvaAppConfig(ByVal Secao As String, ByVal Chave As String, ByVal Valor As String, _
                              Optional ByVal PastaTrabalho As Boolean = True, Optional ByVal Pasta As String = "")
        Configuracao(PastaTrabalho, Pasta).SalvaChave(Secao, Chave, Valor)
    End Sub

    Private Function Configuracao(ByVal PastaTrabalho As Boolean, ByVal Pasta As String) As AppSettings.ConfigSettings
        Dim cfg As New AppSettings.ConfigSettings
        cfg.OpcaoPastaTrabalho = PastaTrabalho
        If Not String.IsNullOrEmpty(Pasta) Then cfg.PastaTrabalho = Pasta
        Return cfg
    End Function

End Module
