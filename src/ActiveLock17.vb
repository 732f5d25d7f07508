Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Text
''' <summary>
''' Controle de registro e do período de demonstração: código do software, data da primeira
''' execução (dias usados) e data da última execução (para perceber o relógio atrasado). As datas
''' ficam cifradas nas chaves "initialdate" e "lastrundate" do appSettings, com cópia na seção
''' Registro da pasta de trabalho.
''' A chave de liberação seria conferida pelo algoritmo da biblioteca de licenciamento, que este
''' programa não tem: nenhuma chave é aceita, e o aplicativo segue como demonstração (README).
''' </summary>
Public Class ActiveLock17

    Private Const kFormatoData As String = "yyyy-MM-dd HH:mm:ss"
    Private Shared ReadOnly Chaves() As String = {"liberationkey", "initialdate", "lastrundate"}
    Private msSoftwareName As String = Left(My.Application.Info.Title.Trim, 40)
    Private mUltimaData As Date = Date.MinValue
    Private ReadOnly mReg As New RegistroAplicativo

    ''' <summary>
    ''' Dar o nome (o que o início do aplicativo faz, em RegistroAplicativo.CopiaRegistrosAppConfig)
    ''' grava a data inicial na primeira execução: os dias de demonstração contam dela.
    ''' </summary>
    Public WriteOnly Property SoftwareName() As String
        Set(ByVal value As String)
            msSoftwareName = value
            If LerData("initialdate", Date.MinValue) = Date.MinValue Then GravaData("initialdate", Today)
        End Set
    End Property

    ''' <summary>
    ''' Oito dígitos hexadecimais tirados do nome do software (o primeiro é sempre 8 ou mais).
    ''' </summary>
    Public ReadOnly Property SoftwareCode() As String
        Get
            Using sha As SHA256 = SHA256.Create()
                Dim h() As Byte = sha.ComputeHash(Encoding.UTF8.GetBytes(msSoftwareName))
                Return (BitConverter.ToUInt32(h, 0) Or &H80000000UI).ToString("X8")
            End Using
        End Get
    End Property

    ''' <summary>
    ''' O software está registrado (liberado) para este código?
    ''' </summary>
    Default Public ReadOnly Property Registrado(ByVal CodigoSoftware As String) As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Dias desde a primeira execução; a primeira chamada grava hoje como a data inicial.
    ''' </summary>
    Public ReadOnly Property UsedDays() As Integer
        Get
            Dim inicio As Date = LerData("initialdate", Date.MinValue)
            If inicio = Date.MinValue Then
                inicio = Today
                GravaData("initialdate", inicio)
            End If
            Return CInt(Math.Max(0, DateDiff(DateInterval.Day, inicio, Today)))
        End Get
    End Property

    ''' <summary>
    ''' Devolve a data da execução anterior e registra esta; uma data gravada à frente do relógio é
    ''' mantida, para que o atraso do relógio seja percebido. Zerar grava agora e o devolve.
    ''' </summary>
    Public Function LastRunDate(Optional ByVal Zerar As Boolean = False) As Date
        mUltimaData = LerData("lastrundate", Now)
        If Zerar Then mUltimaData = Now
        If Zerar OrElse Now > mUltimaData Then GravaData("lastrundate", Now)
        Return mUltimaData
    End Function

    ''' <summary>
    ''' A data da execução anterior, lida pela última chamada de LastRunDate.
    ''' </summary>
    Public ReadOnly Property UltimaData() As Date
        Get
            If mUltimaData = Date.MinValue Then mUltimaData = LerData("lastrundate", Now)
            Return mUltimaData
        End Get
    End Property

    ''' <summary>
    ''' Copia as chaves deste controle do .config do executável (appSettings) para o da pasta de
    ''' trabalho (Registro) quando bOpcaoExeToExe1, ou no sentido contrário.
    ''' </summary>
    Public Sub CopiaRegistrosAppConfig(ByVal cfg As AppSettings.ConfigSettings, ByVal bOpcaoExeToExe1 As Boolean)
        For Each chave As String In Chaves
            cfg.OpcaoPastaTrabalho = Not bOpcaoExeToExe1
            Dim valor As String = cfg.LerChave(If(bOpcaoExeToExe1, "appSettings", "Registro"), chave, "")
            If valor.Length > 0 Then
                cfg.OpcaoPastaTrabalho = bOpcaoExeToExe1
                cfg.SalvaChave(If(bOpcaoExeToExe1, "Registro", "appSettings"), chave, valor)
            End If
        Next
    End Sub

    Private Function LerData(ByVal Chave As String, ByVal Padrao As Date) As Date
        Dim texto As String = mReg.LerOutrosRegWin(Chave, "", True)
        Dim data As Date
        If Date.TryParseExact(texto, kFormatoData, CultureInfo.InvariantCulture, DateTimeStyles.None, data) Then Return data
        Return Padrao
    End Function

    Private Sub GravaData(ByVal Chave As String, ByVal Data As Date)
        mReg.SalvaOutrosRegWin(Chave, Data.ToString(kFormatoData, CultureInfo.InvariantCulture), True)
    End Sub

End Class
