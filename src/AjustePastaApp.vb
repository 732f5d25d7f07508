' Moves an application's data folder into a new root folder on the install drive and writes the
' new paths to the settings. The caller sets Id_Aplicativo, DriveInstalacao and PastaOrigem, then
' calls TransfereNovaPasta. That call renames the legacy folder, creates the root and the app
' subfolder, and moves the data, in that order. These steps share _pasta_destino and
' _id_aplicativo. Each step shows its own errors in a message box and the sequence carries on.
' Afterwards PastaDestino returns the app subfolder.
Imports System.IO
''' <summary>
''' Moves an application's data into "&lt;drive&gt;\Arquivos de Programas BRADAFEN\&lt;app
''' folder&gt;" and records the new paths in the settings.
''' </summary>
Public Class AjustePastaApp
#Region "Variaveis"
    Private Const NOVA_PASTA_BRADAFEN As String = "Arquivos de Programas BRADAFEN"
    '
    Private Const HONORARIOS As Integer = 122
    ''' <summary>
    ''' Application ids compared with _id_aplicativo; PastaAplicativo maps these and HONORARIOS to
    ''' subfolder names, and COMANDA alone gets item-by-item moves and an extra orders-folder
    ''' setting.
    ''' </summary>
    Private Const COMANDA As Integer = 210
    Private Const CONTABIL As Integer = 310
    Private Const CONTASPAGAR As Integer = 307
    '
    Private _id_aplicativo As Integer
    ''' <summary>
    ''' Used as the drive when DriveInstalacao is never set.
    ''' </summary>
    Private _drive_instalacao As String = "C:"
    Private _pasta_destino As String
    Private _pasta_origem As String
#End Region

#Region "Propriedades"
    Public WriteOnly Property Id_Aplicativo() As Integer
        Set(ByVal value As Integer)
            _id_aplicativo = value
        End Set
    End Property
    Public WriteOnly Property DriveInstalacao() As String
        Set(ByVal value As String)
            ' Only the first two characters after leading spaces are kept, so " D:\Apps" becomes
            ' "D:"; a value shorter than two characters makes Substring throw.
            _drive_instalacao = value.TrimStart.Substring(0, 2)
        End Set
    End Property
    Public WriteOnly Property PastaOrigem() As String
        Set(ByVal value As String)
            _pasta_origem = value
        End Set
    End Property
    Public ReadOnly Property PastaDestino() As String
        Get
            Return _pasta_destino
        End Get
    End Property
#End Region

    'Renomeia O diretório com o nome antigo(se necessário)
    'Caso não haja o diretório executa os passos abaixo

    'Criando o Diretorio...
    'Arquivos de Programas BRADAFEN
    Public Sub TransfereNovaPasta()
        _pasta_destino = _drive_instalacao & "\" & NOVA_PASTA_BRADAFEN

        ' The rename acts only while the destination does not exist yet, so it must run before
        ' CriaDiretorio creates the root.
        RenomeaDiretorio(_pasta_destino, _pasta_origem)

        CriaDiretorio(_pasta_destino)

        ' From here _pasta_destino is the app subfolder, <drive>\<new root>\<subfolder>, which
        ' PastaDestino returns.
        _pasta_destino = CriaNovaPasta(_pasta_destino)

        ' The confirmation appears only when CopiarDiretorio reports a completed move.
        If CopiarDiretorio(_pasta_origem, _pasta_destino) Then
            Dim smsg As String = "Foi implantado nova pasta de funcionamento do aplicativo" & vbCrLf & _
                                 "e copiado a pasta do antigo diretorio para a nova pasta:" & vbCrLf & _
                                 _pasta_destino
            MessageBox.Show(smsg, "Implantaçao Nova Pasta do Aplicativo", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub RenomeaDiretorio(ByVal dir_destino As String, ByVal pasta_origem As String)
        Const OLD_PASTA_INSTALACAO As String = "C:\App BRADAFEN Aplicativos"
        Dim sdir_origem As String

        Try
            ' RenameDirectory cannot move across drives, so the rename is attempted only when the
            ' legacy folder and the new root share a path root.
            If Directory.Exists(OLD_PASTA_INSTALACAO) AndAlso Not Directory.Exists(dir_destino) _
               AndAlso String.Equals(Path.GetPathRoot(dir_destino), Path.GetPathRoot(OLD_PASTA_INSTALACAO), StringComparison.OrdinalIgnoreCase) Then
                ' RenameDirectory takes a bare name, so the drive is stripped, e.g. "C:\Arquivos
                ' de Programas BRADAFEN" becomes "Arquivos de Programas BRADAFEN". The renamed
                ' folder stays under the old folder's parent.
                sdir_origem = dir_destino.Replace(_drive_instalacao & "\", String.Empty)
                My.Computer.FileSystem.RenameDirectory(OLD_PASTA_INSTALACAO, sdir_origem)

                ' The database folder setting becomes the renamed root plus the app subfolder.
                Dim sdir_pasta As String = Oper_Diversas.AddPath(dir_destino, PastaAplicativo(_id_aplicativo))
                AppConfigTrab.SalvaAppConfig("DataBase", "PastaBanco", sdir_pasta, True, pasta_origem)

                ' For COMANDA the orders folder is stored as the Pedidos subfolder of that
                ' database folder.
                If _id_aplicativo = COMANDA Then
                    sdir_pasta &= "\Pedidos"
                    AppConfigTrab.SalvaAppConfig("DataBase", "pastapedidos", sdir_pasta, True, pasta_origem)
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AjustePastaApp.RenomeaDiretorio")
        End Try
    End Sub

    Private Sub CriaDiretorio(ByVal diretorio As String)
        Try
            If Not Directory.Exists(diretorio) Then
                Directory.CreateDirectory(diretorio)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AjustePastaApp.CriaDiretorio")
        End Try
    End Sub

    Private Function CriaNovaPasta(ByVal pastadestino As String) As String
        Dim sdestino As String

        sdestino = Oper_Diversas.AddPath(pastadestino, PastaAplicativo(_id_aplicativo))

        Try
            If Not Directory.Exists(sdestino) Then Directory.CreateDirectory(sdestino)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AjustePastaApp.CriaNovaPasta")
        End Try

        Return sdestino
    End Function

    Private Function CopiarDiretorio(ByVal pastaorigem As String, ByVal pastadestino As String) As Boolean
        Dim resp As Boolean = False

        Try
            ' If either folder is missing nothing moves and False comes back, so no confirmation
            ' is shown.
            If Directory.Exists(pastaorigem) AndAlso Directory.Exists(pastadestino) Then
                If _id_aplicativo = COMANDA Then
                    MoveArquivosComanda(pastaorigem, pastadestino)
                Else
                    ' With overwrite False, MoveDirectory merges into the existing destination and
                    ' throws if a file there already exists.
                    My.Computer.FileSystem.MoveDirectory(pastaorigem, pastadestino, False)
                End If
                resp = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AjustePastaApp.CopiarDiretorio")
        End Try

        Return resp
    End Function

    Private Sub MoveArquivosComanda(ByVal pastaOrigem As String, ByVal pastaDestino As String)
        Dim sorigem As String
        Dim sdestino As String

        Try
            ' Only named items move: the database file (name from settings), the config copy,
            ' three image folders and the orders folder; a failure stops the remaining moves and
            ' is rethrown, so CopiarDiretorio returns False.
            Dim sbancodados As String = AppConfigTrab.LerAppConfig("DataBase", "bancodados", "DB_Comanda.MDB", True, "").ToString.Trim
            sorigem = Oper_Diversas.AddPath(pastaOrigem, sbancodados)
            sdestino = Oper_Diversas.AddPath(pastaDestino, sbancodados)
            My.Computer.FileSystem.MoveFile(sorigem, sdestino, False)

            sorigem = Oper_Diversas.AddPath(pastaOrigem, "Comanda.exe1.config")
            sdestino = Oper_Diversas.AddPath(pastaDestino, "Comanda.exe1.config")
            My.Computer.FileSystem.MoveFile(sorigem, sdestino, False)

            Dim spasta As String
            spasta = "imgCmd"
            sorigem = Oper_Diversas.AddPath(pastaOrigem, spasta)
            sdestino = Oper_Diversas.AddPath(pastaDestino, spasta)
            My.Computer.FileSystem.MoveDirectory(sorigem, sdestino, False)

            spasta = "imgGarc"
            sorigem = Oper_Diversas.AddPath(pastaOrigem, spasta)
            sdestino = Oper_Diversas.AddPath(pastaDestino, spasta)
            My.Computer.FileSystem.MoveDirectory(sorigem, sdestino, False)

            spasta = "imgProd"
            sorigem = Oper_Diversas.AddPath(pastaOrigem, spasta)
            sdestino = Oper_Diversas.AddPath(pastaDestino, spasta)
            My.Computer.FileSystem.MoveDirectory(sorigem, sdestino, False)

            spasta = "Pedidos"
            sorigem = Oper_Diversas.AddPath(pastaOrigem, spasta)
            ' The orders source comes from the settings when stored there, otherwise
            ' origin\Pedidos, so it may live outside the origin folder.
            sorigem = AppConfigTrab.LerAppConfig("DataBase", "pastapedidos", sorigem, True, "").ToString.Trim
            sdestino = Oper_Diversas.AddPath(pastaDestino, spasta)
            My.Computer.FileSystem.MoveDirectory(sorigem, sdestino, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AjustePastaApp.MoveArquivosComanda")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Ids without a case return an empty string.
    ''' </summary>
    Private Function PastaAplicativo(ByVal id_aplicativo As Integer) As String
        Dim sRes As String = String.Empty

        Select Case id_aplicativo
            Case COMANDA
                sRes = "Comanda"
            Case CONTABIL
                sRes = "Contabil"
            Case HONORARIOS
                sRes = "Honorarios"
            Case CONTASPAGAR
                sRes = "Contas"
        End Select

        Return sRes
    End Function
End Class
