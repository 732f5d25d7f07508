Imports System.Runtime.InteropServices
Imports System.Management

''' <summary>
''' Keeps a license record in application config and checks it again later. The record is built from
''' length-prefixed hex fields, and a control string derived from the stored form is saved next to
''' it so the record's integrity can be checked.
''' </summary>
Public Class RegistroAplicativo
    Private Const kSecao As String = "Registro"
    Private Const kRegKey As String = "chavereg"
    Private Const kCtrKey As String = "controle"
    Private Const kChvLic As String = "licença"
    Private Const kRegUsu As String = "usuario"
    ''' <summary>
    ''' Number of leading characters of a record that RegistroIntegro compares with the software
    ''' code.
    ''' </summary>
    Private Const kTamKey As Integer = 8
    Private Const kTamSoft As Integer = 4
    Private Const kSenhaEncryp As String = "prb#25EncZ"
    Dim mstr_SoftwareName As String
    Private Const SOFTWARENAME_MAXLength = 40
    Dim Codifica As Encryptação
    ''' <summary>
    ''' Base date for the day factors: FatorData counts days from it plus 1000, and DataFator
    ''' reverses that.
    ''' </summary>
    Private Const kDtIni As Date = #8/14/2005#

    Public Sub New()
        ' The title is trimmed before it is cut to 40 characters. The setter below cuts the value
        ' but does not trim it.
        mstr_SoftwareName = Left(My.Application.Info.Title.Trim, SOFTWARENAME_MAXLength)
        Codifica = New Encryptação
    End Sub
    Public Property SoftwareName As String
        Get
            Return mstr_SoftwareName
        End Get
        Set(value As String)
            mstr_SoftwareName = Left(value, SOFTWARENAME_MAXLength)
        End Set
    End Property
    ''' <summary>
    ''' Returns the first 8 characters. Under On Error Resume Next, a shorter input makes the Return
    ''' fail, so the function ends returning Nothing.
    ''' </summary>
    Public Function ChaveLiberação(ByVal ChaveRecebida As String) As String
        On Error Resume Next
        Return ChaveRecebida.Substring(0, 8)
    End Function

    ''' <summary>
    ''' Layout checked: the last 2 characters are the alphabetic DigitoVerif of the rest, and
    ''' characters 8-11 must equal SoftwareCode characters 4-7. The middle part has the type
    ''' character at 0, hex factor digits at 1-2 and 4-5, a numeric check digit at 3 and the disk
    ''' serial at 6-10. All parts exist only when the key has at least 25 characters.
    ''' </summary>
    Public Function ChaveLiberaçãoOk(ByVal Chave As String, ByVal SoftwareCode As String, _
                                    ByRef Fator As Integer, ByRef DataVencimento As Date, _
                                    ByRef Tipo As Integer, ByRef SerialHD As String) As Boolean
        On Error Resume Next
        Dim v_ok As String, digt_verif As String
        Dim n As Integer

        ' Start from failure and Tipo 0, so every early exit from the nested checks reports an
        ' invalid key.
        ChaveLiberaçãoOk = False
        n = Chave.Length
        Tipo = 0
        v_ok = DigitoVerif(Chave.Substring(0, n - 2), False)
        digt_verif = Chave.Substring(n - 2, 2)
        If v_ok.Equals(digt_verif) Then
            v_ok = Chave.Substring(8, 4)
            digt_verif = SoftwareCode.Substring(4, 4)
            If v_ok.Equals(digt_verif) Then
                ' 14 = the 12-character prefix plus the 2 trailing check characters. What remains
                ' is the middle part described above.
                n = n - 14
                Chave = Chave.Substring(12, n)

                ' The four hex digits of the factor sit around the check digit at position 3,
                ' which is why they are taken in two pieces.
                Dim s_fator As String = Chave.Substring(1, 2) & Chave.Substring(4, 2)
                Dim s_tipo As String = Chave.Substring(0, 1)
                ' Only the first of the two numeric check digits is stored in the key.
                v_ok = DigitoVerif(s_fator & s_tipo, True).Substring(0, 1) 'Calculo digito verificador
                digt_verif = Chave.Substring(3, 1)
                If v_ok.Equals(digt_verif) Then
                    Fator = CInt(HexToDec(s_fator))
                    DataVencimento = DataFator(Fator)
                    SerialHD = Chave.Substring(6, 5)
                    Tipo = FatorTipo(s_tipo)
                    ' FatorTipo gives -1 for a character outside 0-9/A-Z, so an unknown type
                    ' character also fails here.
                    ChaveLiberaçãoOk = Not (Tipo < 0 OrElse Tipo > 36)
                End If
            End If
        End If
    End Function
    '<DESENVOLVIMENTO>
    'CHAVE REGISTRO(1) _   LICENÇA-LICENÇA-LICENÇA-LICENÇA(8)
    'NOME SOFTWARE (4)_TIPO+TAMANHO DATA INICIAL(4)_TAMANHO DATA VENCIMENTO(1)_TAMANHO DATA USADA(1)_NUM SERL CPU(5)_DIG.VERIFICADOR(2)
    '</DESENVOLVIMENTO>
    Public Sub SalvaRegistroLicença(ByVal SoftwareCode As String, ByVal UsedDays As Integer, ByVal DataInstalação As Date, _
                                     ByVal DataVencimento As Date, ByVal Tipo As Integer, _
                                     ByVal hSerialHD As String, Optional ByVal Encripta As Boolean = True)
        ' The record is SoftwareCode, then the type character, then three fields. Each field is
        ' one decimal digit giving its hex length, followed by the hex: installation factor,
        ' expiry factor and used days. The disk serial comes last. For example, factor 5000
        ' becomes "4" & "1388".
        Dim kFator As Integer
        Dim r_tipo As String
        Dim n As Integer
        Dim kHex As String

        'Registro Data de Instalação
        kHex = Hex(FatorData(DataInstalação))
        n = kHex.Length
        r_tipo = TipoFator(Tipo)
        SoftwareCode = SoftwareCode & r_tipo.Trim & n.ToString.Trim & kHex
        'Registro Data Vencimento
        kFator = FatorData(DataVencimento)
        kHex = Hex(kFator)
        n = kHex.Length
        SoftwareCode = SoftwareCode & n.ToString.Trim & kHex
        'Data Usada
        kHex = Hex(UsedDays)
        n = kHex.Length
        SoftwareCode = SoftwareCode & n.ToString.Trim & kHex & hSerialHD
        ' SalvaRegistro also stores the control string, which RegistroIntegro checks later.
        SalvaRegistro(SoftwareCode, Encripta)
    End Sub
    ''' <summary>
    ''' Plain by default; a caller that encrypts here must pass True to LerChaveRegistro to read the
    ''' key back.
    ''' </summary>
    Public Sub SalvaChaveRegistro(ByVal Chave As String, Optional ByVal Encripta As Boolean = False)

        If Encripta Then
            Chave = Codifica.Encrypta(Chave, kSenhaEncryp)
        End If
        SaveAppConfig(kSecao, kChvLic, Chave)
    End Sub
    Public Function LerChaveRegistro(Optional ByVal Encriptado As Boolean = False) As String
        LerChaveRegistro = GetAppConfig(kSecao, kChvLic, "")
        If Encriptado Then
            Return Codifica.DesEncrypta(LerChaveRegistro, kSenhaEncryp)
        End If
    End Function
    ''' <summary>
    ''' Builds SoftwareCode, then the 5-character hex CPU serial, then "1" or "0" for HdIgual, then
    ''' the 5-character hex disk serial, then "1" and the 3-digit application id. A 2-character
    ''' check is then inserted before the last 4 characters.
    ''' </summary>
    Public Function ChaveEnviar(SoftwareCode As String, ByVal SerialHD As String, _
                                ByVal SerialCPU As String, ByVal HdIgual As Boolean, _
                                ByVal Id_Aplicativo As Integer) As String
        On Error Resume Next
        Dim kchave As String
        Dim n As Integer, DVerif As String

        kchave = "1" & Id_Aplicativo.ToString("000")
        SerialCPU = StrZero(Hex(SerialCPU).ToString, 5)
        SerialHD = StrZero(Hex(SerialHD).ToString, 5)
        ' CInt(True) is -1 in VB, so Math.Abs turns the flag into "1" or "0".
        ChaveEnviar = SoftwareCode & SerialCPU & Math.Abs(CInt(HdIgual)).ToString & SerialHD & kchave
        DVerif = DigitoVerif(ChaveEnviar)
        ' Both check letters lie in A-Z (65-90), so the sum is 130-180 and its hex always has 2
        ' digits. For example, "AB" gives 131, which is "83".
        n = Asc(DVerif.Substring(0, 1)) + Asc(DVerif.Substring(1, 1))
        DVerif = StrZero(Hex(n).ToString, 2)
        ' With an 8-character SoftwareCode, the first 19 characters end after the disk serial. The
        ' check then sits just before "1" plus the id, giving a 25-character key.
        ChaveEnviar = ChaveEnviar.Substring(0, 19) & DVerif & ChaveEnviar.Substring(19, 4)
        Return ChaveEnviar
    End Function
    ''' <summary>
    ''' A demo record uses type "0", followed by the length-prefixed hex installation factor and the
    ''' number of demo days. It also marks "versao" as "1".
    ''' </summary>
    Public Sub SalvaRegDemo(ByVal SoftwareCode As String, ByVal QuantDiasDemo As Integer, _
                                     ByVal DataInstalação As Date, Optional ByVal Encripta As Boolean = True)
        Dim kHex As String
        Dim n As Integer
        Dim r_tipo As String

        r_tipo = "0"
        kHex = Hex(FatorData(DataInstalação)).ToString()
        n = kHex.Length
        SoftwareCode = SoftwareCode & r_tipo & n.ToString.Trim & kHex

        kHex = Hex(QuantDiasDemo).ToString
        n = kHex.Length
        SoftwareCode = SoftwareCode & n.ToString.Trim & kHex
        SalvaRegistro(SoftwareCode, Encripta)
        SaveAppConfig(kSecao, "versao", "1")
    End Sub
    ''' <summary>
    ''' Reads the day count only when the type character at index 8 is "0". Index 9 holds the hex
    ''' length of the installation factor, which locates the length digit and hex of the days. For
    ''' example, "…0" "4" "1388" "2" "1E" gives 30.
    ''' </summary>
    Public Function PrazoDemonstração(ByVal Registro As String, Optional ByVal PrazoDefault As Integer = 30) As Integer
        On Error Resume Next
        Dim len_nome As Integer
        Dim ldatausada As Integer

        PrazoDemonstração = PrazoDefault
        If CInt(Registro.Substring(8, 1)) = 0 Then
            len_nome = CInt(Registro.Substring(9, 1))  'np nome software
            ldatausada = CInt(Registro.Substring(8 + len_nome + 2, 1))
            PrazoDemonstração = CInt(HexToDec(Registro.Substring(8 + len_nome + 3, ldatausada)))
            ' Out-of-range values fall back to 30, not to PrazoDefault.
            If PrazoDemonstração > 180 Or PrazoDemonstração < 0 Then PrazoDemonstração = 30
        End If
    End Function
    Public Function TipoLicenciamento(ByVal Registro As String) As Integer
        On Error Resume Next
        TipoLicenciamento = FatorTipo(Registro.Substring(8, 1))

    End Function
    ''' <summary>
    ''' Mid is 1-based. Position 10 is index 9, which holds the installation hex length; the two
    ''' later positions give the expiry field's length digit and its hex. In a record from
    ''' SalvaRegDemo, this slot holds the demo day count instead.
    ''' </summary>
    Public Function DataVencimento(ByVal Registro As String) As Date
        On Error Resume Next
        Dim len_dv As Integer
        Dim ldatahex As Integer

        len_dv = CInt(Mid(Registro, 10, 1))
        ldatahex = CInt(Mid(Registro, 8 + len_dv + 3, 1))
        Return DataFator(CInt(HexToDec(Mid(Registro, 8 + len_dv + 4, ldatahex))))
    End Function
    ''' <summary>
    ''' If decryption throws, the stored text read just before is returned still encrypted.
    ''' </summary>
    Public Function LerRegistro(Optional ByVal Encryptado As Boolean = True) As String
        LerRegistro = String.Empty
        Try
            LerRegistro = GetAppConfig(kSecao, kRegKey, "")
            If Encryptado Then
                LerRegistro = Codifica.DesEncrypta(LerRegistro, kSenhaEncryp)
            End If
        Catch ex As Exception
        End Try
    End Function

    ' Este dll ou outro com funções crypto necessitariam de cadastro especial em todas as máquinas
    ' usar sua propria criptografia ou importar de algum dll win32 ou outra fonte win32 crypto
    Public Sub SalvaRegistro(ByVal Registro As String, Optional ByVal Encrypta As Boolean = True)
        Try
            If Encrypta Then
                Registro = Codifica.Encrypta(Registro, kSenhaEncryp)
            End If
            SaveAppConfig(kSecao, kRegKey, Registro)
            Registro = ChaveVerif(Registro)
            SaveAppConfig(kSecao, kCtrKey, Registro)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub SalvaUsuario(ByVal Usuario As String, Optional ByVal Encrypta As Boolean = False)
        If Encrypta Then
            Usuario = Codifica.Encrypta(Usuario, kSenhaEncryp)
        End If
        SaveAppConfig(kSecao, kRegUsu, Usuario)
    End Sub
    Public Function LerUsuario(Optional ByVal Encryptado As Boolean = False) As String
        LerUsuario = GetAppConfig(kSecao, kRegUsu, "")
        If Encryptado Then
            Return Codifica.DesEncrypta(LerUsuario, kSenhaEncryp)
        End If
    End Function
    ''' <summary>
    ''' A value equal to the default is returned without decryption. This also covers a stored value
    ''' that happens to equal it.
    ''' </summary>
    Public Function LerOutrosRegWin(ByVal Chave As String, ByVal ValorDefault As String, Optional ByVal Encryptado As Boolean = True) As String
        Dim ler As String
        ler = GetAppConfig(kSecao, Chave, ValorDefault)
        If ler <> ValorDefault And Encryptado Then
            ler = Codifica.DesEncrypta(ler, kSenhaEncryp)
        End If
        Return ler
    End Function
    Public Sub SalvaOutrosRegWin(ByVal Chave As String, ByVal Valor As String, Optional ByVal Encrypta As Boolean = True)
        If Encrypta Then
            Valor = Codifica.Encrypta(Valor, kSenhaEncryp)
        End If
        SaveAppConfig(kSecao, Chave, Valor)
    End Sub
    '061229 chamada a funções sem compilação condicional. 
    ' esta simplificado, sem hash e encript MD5
    Public Function RegistroIntegro(ByVal Registro As String, ByVal SoftwareCode As String, Optional ByVal Encryptado As Boolean = True) As Boolean
        On Error Resume Next
        Dim v_ok As String

        RegistroIntegro = False
        If Registro.Trim.Length > 0 Then
            If SoftwareCode = Registro.Substring(0, kTamKey) Then
                If Encryptado Then
                    Registro = Codifica.Encrypta(Registro, kSenhaEncryp)
                End If
                v_ok = GetAppConfig(kSecao, kCtrKey, "")
                RegistroIntegro = v_ok = ChaveVerif(Registro)
            End If
        End If
    End Function
    ''' <summary>
    ''' Produces one character per neighbouring pair, plus a last one for the pair made of the final
    ''' and first characters, so the result is as long as the input. Characters alternate between a
    ''' letter and a digit, starting with a letter because letr starts as "0". For example, "AB"
    ''' gives 3, which is "D", then 3 again, raised to 10, which gives "0"; the result is "D0".
    ''' </summary>
    Private Function ChaveVerif(ByVal Registro As String) As String
        On Error Resume Next
        Dim letr As Char
        Dim v_ok As Integer, v_com_ant As Integer, i As Integer
        Dim max As Integer

        ChaveVerif = String.Empty
        v_com_ant = 0
        max = Registro.Length - 1
        letr = "0"c
        For i = 0 To max - 1
            v_ok = Asc(Registro.Substring(i, 1)) Xor Asc(Registro.Substring(i + 1, 1))
            ' Repeating the previous XOR value is moved by 7, so equal neighbouring pairs do not
            ' give runs of the same character.
            If (v_ok = v_com_ant) Then v_ok = v_ok + 7
            If Char.IsNumber(letr) Then
                letr = Chr((v_ok Mod 26) + 65) 'A-Z
                ChaveVerif = ChaveVerif & letr
            Else
                letr = Chr((v_ok Mod 10) + 48) '0-9
                ChaveVerif = ChaveVerif & letr
            End If
            v_com_ant = v_ok
        Next i
        v_ok = Asc(Registro.Substring(max, 1)) Xor Asc(Registro.Substring(0, 1))
        If (v_ok = v_com_ant) Then v_ok = v_ok + 7
        If Char.IsNumber(letr) Then
            ChaveVerif = ChaveVerif & Chr((v_ok Mod 26) + 65) 'A-Z
        Else
            ChaveVerif = ChaveVerif & Chr((v_ok Mod 10) + 48) '0-9
        End If
    End Function
    ''' <summary>
    ''' The reverse loop adds the same products again, so Asc2 always equals 2 * Asc1. For example,
    ''' "AB" gives 65*1 + 66*2 = 197 and then 394: "PE" in letter mode, or "74" in numeric mode.
    ''' </summary>
    Private Function DigitoVerif(ByVal Chave As String, Optional ByVal Numerico As Boolean = False) As String
        On Error Resume Next
        Dim Asc1 As Integer = 0
        Dim Asc2 As Integer
        Dim x As Integer
        Dim n As Integer
        n = Chave.Length
        For x = 1 To n
            Asc1 = Asc1 + (Asc(Mid(Chave, x, 1)) * x)
        Next

        Asc2 = Asc1
        For x = n To 1 Step -1
            Asc2 = Asc2 + (Asc(Mid(Chave, x, 1)) * x)
        Next

        If Numerico Then
            Asc1 = (Asc1 Mod 10) + 48
            Asc2 = (Asc2 Mod 10) + 48
        Else
            Asc1 = (Asc1 Mod 26) + 65
            Asc2 = (Asc2 Mod 26) + 65
        End If
        DigitoVerif = Chr(Asc1) & Chr(Asc2)
    End Function
    ''' <summary>
    ''' Takes the first 8 record characters as hex, converts them to decimal and reverses the first
    ''' 8 digits. For example, "FFFFFFFF" gives 4294967295, then "42949672", then "27694924".
    ''' </summary>
    Function SenhaMestra() As String
        On Error Resume Next
        Dim retorno As String
        Dim Cnt As Integer
        retorno = LerRegistro()
        retorno = retorno.Substring(0, 8)
        retorno = Math.Abs(HexToDec(retorno)).ToString
        retorno = retorno.Substring(0, 8)
        SenhaMestra = String.Empty
        For Cnt = 7 To 0 Step -1
            SenhaMestra = SenhaMestra & retorno(Cnt)
        Next
    End Function
    ''' <summary>
    ''' For example, a date 10 days after kDtIni gives 1010, whose hex is "3F2".
    ''' </summary>
    Private Function FatorData(ByVal Data As Date) As Integer
        FatorData = CInt(DateDiff(DateInterval.Day, kDtIni, Data)) + 1000
    End Function
    Private Function DataFator(ByVal Fator As Integer) As Date
        DataFator = DateAdd(DateInterval.Day, Fator - 1000, kDtIni)
    End Function
    ''' <summary>
    ''' Case-insensitive position in 0-9A-Z, or -1 when the text is absent. An empty string counts
    ''' as found at 0, so it maps to type 0.
    ''' </summary>
    Function FatorTipo(ByVal caracter As String) As Integer
        Dim pesquisa As String
        FatorTipo = -1
        pesquisa = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        caracter = caracter.ToUpper
        If pesquisa.Contains(caracter.ToUpper) Then
            FatorTipo = pesquisa.IndexOf(caracter)
        End If
    End Function
    ''' <summary>
    ''' 0-9 become their digit and 10-36 become a letter. Values above 36 give "1", and negative
    ''' values return their decimal text, for example "-3".
    ''' </summary>
    Private Function TipoFator(ByVal tipo As Integer) As String
        Dim pesquisa As String
        TipoFator = "1"
        If tipo > 9 AndAlso tipo < 37 Then
            pesquisa = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            TipoFator = pesquisa.Substring(tipo, 1)
        ElseIf tipo < 10 Then
            TipoFator = tipo.ToString.Trim
        End If
    End Function
    ''' <summary>
    ''' Any text that does not parse as hex gives 0 instead of an error.
    ''' </summary>
    Public Shared Function HexToDec(ByVal Hexa As String) As Decimal
        Dim res As Decimal

        Try
            res = CDec("&H" & Hexa)
        Catch ex As Exception
            res = 0
        End Try
        Return res
    End Function
    ''' <summary>
    ''' Spaces inside the text also become zeros. Longer text is not cut; for example, "1A" with 5
    ''' gives "0001A".
    ''' </summary>
    Public Shared Function StrZero(ByVal Texto As String, ByVal Tamanho As Integer) As String
        Texto = Texto.TrimEnd
        Return Texto.PadLeft(Tamanho).Replace(" ", "0")
    End Function

    ''' <summary>
    ''' Every value is written twice: to the "appSettings" section, and to the given section with
    ''' the other flag value.
    ''' </summary>
    Public Sub SaveAppConfig(ByVal sSecao As String, ByVal sKey As String, ByVal sValue As String)
        AppConfigTrab.SalvaAppConfig("appSettings", sKey, sValue, False, "")
        AppConfigTrab.SalvaAppConfig(sSecao, sKey, sValue, True, "")
    End Sub
    ''' <summary>
    ''' Reads only the "appSettings" copy. The sentinel tells a missing key apart from a stored
    ''' empty value. sSecao is used only when salvar writes the default back.
    ''' </summary>
    Public Function GetAppConfig(ByVal sSecao As String, ByVal sKey As String, ByVal sDefault As String, Optional ByVal salvar As Boolean = False) As String
        Dim res As String
        '*** projeto comum: Comanda
        'Copia obrigatória para o igual
        res = AppConfigTrab.LerAppConfig("appSettings", sKey, ".nihil.", False, "")
        If res = ".nihil." Then
            If salvar Then
                SaveAppConfig(sSecao, sKey, sDefault)
            End If
            res = sDefault
        End If
        Return res
    End Function
    ' 2011 - Obrigatório  copiar arquivo config para para pasta trabalho 
    ' de versao de teste para outras
    Public Sub CopiaRegistrosAppConfig(Optional ByVal bOpcaoExeToExe1 As Boolean = False)
        ' Copies each license key from one config location to the other. The direction is reversed
        ' when bOpcaoExeToExe1 is True.
        On Error Resume Next
        Dim lOpcPastaTrab As Boolean = True, LoldOpcao As Boolean = False
        Dim sSecaoOld As String = kSecao, sSecao As String = "appSettings"
        If bOpcaoExeToExe1 Then
            lOpcPastaTrab = False : LoldOpcao = True
            sSecaoOld = "appSettings"
            sSecao = kSecao
        End If
        Dim objAppConfigTrab As New AppSettings.ConfigSettings
        Dim res As String = String.Empty
        objAppConfigTrab.PastaTrabalho = gsPastaTrabalho
        objAppConfigTrab.ArquivoAppConfig = "Comanda.exe1.config"
        objAppConfigTrab.OpcaoPastaTrabalho = lOpcPastaTrab

        res = objAppConfigTrab.LerChave(sSecaoOld, kRegKey, "")
        ' OpcaoPastaTrabalho is switched to the target side for the write and then restored, so
        ' the next LerChave still reads from the source. Empty values are not copied.
        If res.Length > 0 Then
            objAppConfigTrab.OpcaoPastaTrabalho = LoldOpcao
            objAppConfigTrab.SalvaChave(sSecao, kRegKey, res)
            objAppConfigTrab.OpcaoPastaTrabalho = lOpcPastaTrab
        End If

        res = objAppConfigTrab.LerChave(sSecaoOld, kCtrKey, "")
        If res.Length > 0 Then
            objAppConfigTrab.OpcaoPastaTrabalho = LoldOpcao
            objAppConfigTrab.SalvaChave(sSecao, kCtrKey, res)
            objAppConfigTrab.OpcaoPastaTrabalho = lOpcPastaTrab
        End If

        res = objAppConfigTrab.LerChave(sSecaoOld, kChvLic, "")
        If res.Length > 0 Then
            objAppConfigTrab.OpcaoPastaTrabalho = LoldOpcao
            objAppConfigTrab.SalvaChave(sSecao, kChvLic, res)
            objAppConfigTrab.OpcaoPastaTrabalho = lOpcPastaTrab
        End If

        res = objAppConfigTrab.LerChave(sSecaoOld, kRegUsu, "")
        If res.Length > 0 Then
            objAppConfigTrab.OpcaoPastaTrabalho = LoldOpcao
            objAppConfigTrab.SalvaChave(sSecao, kRegUsu, res)
            objAppConfigTrab.OpcaoPastaTrabalho = lOpcPastaTrab
        End If

        '*** Projeto independente
        res = objAppConfigTrab.LerChave(sSecaoOld, "liberationkey", "")
        If res.Length > 0 Then
            objAppConfigTrab.OpcaoPastaTrabalho = LoldOpcao
            objAppConfigTrab.SalvaChave(sSecao, "liberationkey", res)
            objAppConfigTrab.OpcaoPastaTrabalho = lOpcPastaTrab
        End If
        res = objAppConfigTrab.LerChave(sSecaoOld, "initialdate", "")
        If res.Length > 0 Then
            objAppConfigTrab.OpcaoPastaTrabalho = LoldOpcao
            objAppConfigTrab.SalvaChave(sSecao, "initialdate", res)
            objAppConfigTrab.OpcaoPastaTrabalho = lOpcPastaTrab
        End If


        res = objAppConfigTrab.LerChave(sSecaoOld, "lastrundate", "")
        If res.Length > 0 Then
            objAppConfigTrab.OpcaoPastaTrabalho = LoldOpcao
            objAppConfigTrab.SalvaChave(sSecao, "lastrundate", res)
            objAppConfigTrab.OpcaoPastaTrabalho = lOpcPastaTrab
        End If
        Dim objRegistroWin32 As New ActiveLock17

        objRegistroWin32.SoftwareName = Me.mstr_SoftwareName
        ' The same config object and direction are handed to ActiveLock17 for its own entries.
        objRegistroWin32.CopiaRegistrosAppConfig(objAppConfigTrab, bOpcaoExeToExe1)
        objRegistroWin32 = Nothing
        objAppConfigTrab = Nothing
    End Sub
End Class
