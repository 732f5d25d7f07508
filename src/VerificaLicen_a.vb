' Decides at startup whether the application may run, either under an activated registration or
' within a demonstration period, and fills the public globals with the registration text and the
' registered name. ConfereLicenciamento hands the licence limit date and a 20-day demo length to
' LicençaOk, which loops: it reads the stored registration, checks for a clock set back through
' SeDataFoiAvancada, and shows dialogs through SolicitaRegistro until a dialog leaves sair True.
' SeDataFoiAvancada builds a key from disk and CPU serial fragments, regrouped by SeparaChave, and
' asks for a release password. PeriodoLicenciado separately rejects dates past the licensed limit.
' Several paths call End, which terminates the process.
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.ApplicationServices

Module VerificaLicença
    ''' <summary>
    ''' Subtracted from licence types above 3 to get the Android device count; for example, TipoLic
    ''' 5 produces "Licenciado 3 dispositivos android."
    ''' </summary>
    Public Const kTempoMaisLicenciamento = 2
    ''' <summary>
    ''' Number of days before expiry at which the expiry warning flag on MDIParent1 is set.
    ''' </summary>
    Public Const kPrazoVencLicenca = 5

    ''' <summary>
    ''' Holds either the registration key followed by its expiry text, or the formatted message
    ''' giving the demo days remaining.
    ''' </summary>
    Public gsNumeroRegistro As String = String.Empty
    Public gsNomeRegistrado As String = String.Empty
    ''' <summary>
    ''' Expiry dates on or after this count as unlimited, so no expiry text is appended and the
    ''' clock check is skipped.
    ''' </summary>
    Public Const kDataLimDef = #12/31/2060#
    ''' <summary>
    ''' Set from ActLock1.SoftwareCode on each LicençaOk call and read again by SeDataFoiAvancada
    ''' when it builds the key to show.
    ''' </summary>
    Private ms_SoftwareCode As String = String.Empty

    Private Const DEMONSTRACAO = 0
    Private Const PRINCIPAL = 1
    ''' <summary>
    ''' Registry value name under which the last accepted release password is stored.
    ''' </summary>
    Private Const kChaveLib = "CtrLib"

    ''' <summary>
    ''' Códigos de Retorno
    ''' </summary>
    Public Enum DialogResult
        ''' <summary>
        ''' Inside this module this enum hides the Windows Forms one, which is why the dialog code
        ''' spells out System.Windows.Forms.DialogResult.
        ''' </summary>
        None = 0
        OK = 1
        Cancel = 2
        Abort = 3
        Retry = 4
        Ignore = 5
        Yes = 6
        No = 7
    End Enum

    Private Enum PrazoDemo
        NoPrazo = 0
        Vencendo = 1
        Vencido = 2
        SemRegistro = 3
    End Enum

    ''' <summary>
    ''' The limit date is passed ByRef, so the expiry date LicençaOk computes is written back into
    ''' m_Inicial.gDataLimiteLic; the literal 20 is the demo length.
    ''' </summary>
    Public Function ConfereLicenciamento() As Boolean
        Const IdAplicativo = 210
        Return LicençaOk(m_Inicial.gDataLimiteLic, 20, IdAplicativo)
    End Function

    ''' <summary>
    ''' Confere a licença de funcionamento do aplicativo
    ''' </summary>
    ''' <param name="DataVencimento">Variável que retorna a data de vencimento.</param>
    ''' <param name="QtDiasDemo">Quantidade de dias de demonstraçao.</param>
    ''' <returns>Verdadeiro se licença ok, falso se a licença expirou ou não está ativado</returns>
    Public Function LicençaOk(ByRef DataVencimento As Date, _
                                ByRef QtDiasDemo As Integer, _
                                ByVal Id_Aplicativo As Integer) As Boolean
        ' Any failing call simply moves on to the next statement, so Permite can stay False and
        ' DataVencimento can keep its incoming value.
        On Error Resume Next
        Dim ActLock1 As ActiveLock17
        Dim dataini As Date
        Dim Permite As Boolean
        Dim RegistroVerificador As String
        ' Reset to True at the top of every pass; only a Yes in SolicitaRegistro sets it False,
        ' which repeats the loop so the registration is read again after activation.
        Dim sair As Boolean = True
        Dim TipoLic As Integer = 0

        ActLock1 = New ActiveLock17
        Dim reg As RegistroAplicativo
        Dim DiasDemodemonstrados As Integer
        Dim Vencimento As Long

        With ActLock1
            reg = New RegistroAplicativo
            ms_SoftwareCode = .SoftwareCode

            ' Sentinel meaning UsedDays has not been read yet, so the demo branch loads it only
            ' once across repeated passes.
            DiasDemodemonstrados = &H270F

            Do
                sair = True

                RegistroVerificador = reg.LerRegistro(True)

                ' When the default member of ActLock1 returns True for the software code, the
                ' registered path runs; otherwise the demonstration path runs.
                If ActLock1(ms_SoftwareCode) Then

                    If reg.RegistroIntegro(RegistroVerificador, ms_SoftwareCode, True) Then
                        TipoLic = reg.TipoLicenciamento(RegistroVerificador)
                        Dim tipo As Integer = TipoLic
                        ' For application 210, types 4 to 36 are treated as type 1 only for the
                        ' range test below, while TipoLic keeps the raw value for the device-count
                        ' text.
                        If Id_Aplicativo = 210 Then
                            If tipo > 3 AndAlso tipo <= 36 Then
                                'Se for maior que 3 licenças é para uso android
                                tipo = 1
                            End If
                        End If
                        DataVencimento = reg.DataVencimento(RegistroVerificador)
                        ' Grants access only for a type above cDemo and no higher than 3, so this
                        ' test uses the remapped tipo.
                        Permite = (tipo > Tipo_Licenca.cDemo) And (tipo <= 3)
                    End If

                    ' If SeDataFoiAvancada returns True the process ends here without returning.
                    If DataVencimento < kDataLimDef Then
                        If SeDataFoiAvancada(ActLock1, reg) Then
                            End
                        End If
                    End If

                    If Not Permite Then
                        ' Origin 3 opens the activation form; answering Yes clears sair so the
                        ' loop re-reads the newly saved registration.
                        Permite = SolicitaRegistro(3, 0, Id_Aplicativo, sair, DataVencimento)
                    End If

                    If Permite Then
                        If sair Then
                            gsNumeroRegistro = reg.LerChaveRegistro(True)

                            ' Replaces the expiry date when the stored key matches one of the keys
                            ' hard-coded in AjustaVencimento.
                            DataVencimento = AjustaVencimento(gsNumeroRegistro, DataVencimento)

                            If DataVencimento < kDataLimDef Then

                                ' Escreve data de vencimento do numero de registro

                                Dim msg2 As String = " - " & My.Resources.Resources.M01_MSG_VENCIMENTO & Space(1)
                                gsNumeroRegistro = gsNumeroRegistro & msg2 & DataVencimento.ToShortDateString()
                                If TipoLic = 1 OrElse TipoLic > 3 Then
                                    Dim nucel As Integer = 0
                                    If TipoLic > 3 Then 'sendo andorid remove 2, que representa o windows detop e notbook
                                        nucel = kTempoMaisLicenciamento
                                    End If
                                    gsNumeroRegistro = gsNumeroRegistro & vbNewLine & $"Licenciado {TipoLic - nucel} dispositivos android."
                                End If
                                ' Days from today to expiry, negative once past; an expiry of
                                ' yesterday gives -1.
                                Vencimento = DateDiff(DateInterval.Day, Date.Today, DataVencimento)

                                If Vencimento <= kPrazoVencLicenca Then

                                    ' Example: expiry on the 10th and today the 11th gives -1,
                                    ' Expira becomes the 10th at 06:00, Now is later, so the
                                    ' expired flag is set.
                                    If (Vencimento < &H0) AndAlso (Math.Abs(Vencimento) > &H0) Then
                                        Dim Expira As DateTime = DataVencimento.AddDays(0).AddHours(6)
                                        If Now > Expira Then m_Inicial.gbLicencaVencida = True
                                    End If
                                    ' Set for any value up to 5 days, including dates already
                                    ' past.
                                    MDIParent1.AvisoVencLicença = True
                                Else
                                    MDIParent1.AvisoVencLicença = False
                                End If
                            End If
                        End If
                    End If

                Else
                    ' Verifica se o registro interno de demonstração já foi gravado

                    If DiasDemodemonstrados = &H270F Then DiasDemodemonstrados = .UsedDays

                    TipoLic = 0

                    If SeDataFoiAvancada(ActLock1, reg) Then
                        End
                    End If

                    ' Demo start is today minus the days used. With 20 demo days and 3 used, the
                    ' start is 3 days ago and the expiry 3 days ago plus 19, that is 16 days from
                    ' today.
                    dataini = Microsoft.VisualBasic.DateAdd(DateInterval.Day, -DiasDemodemonstrados, Today)

                    DataVencimento = Microsoft.VisualBasic.DateAdd(DateInterval.Day, QtDiasDemo - 1, dataini)

                    If reg.RegistroIntegro(RegistroVerificador, ms_SoftwareCode, True) Then

                        TipoLic = reg.TipoLicenciamento(RegistroVerificador)

                        ' Recupera o prazo de demonstração no registro
                        QtDiasDemo = reg.PrazoDemonstração(RegistroVerificador, 30)

                        Permite = TipoLic = Tipo_Licenca.cDemo
                    Else
                        ' With no valid stored record, a demo record is written with the incoming
                        ' length and the computed start date.
                        reg.SalvaRegDemo(ms_SoftwareCode, QtDiasDemo, dataini, True)
                    End If

                    ' Example: 20 days minus 17 used leaves 3, which falls in the second case and
                    ' shows the warning dialog; 0 or less shows the blocking dialog.
                    Dim DiasRestantes As Integer = QtDiasDemo - DiasDemodemonstrados
                    Select Case DiasRestantes
                        Case Is <= 0
                            Permite = SolicitaRegistro(2, 0, Id_Aplicativo, sair, DataVencimento)
                        Case Is <= 5
                            Permite = SolicitaRegistro(1, DiasRestantes, Id_Aplicativo, sair, DataVencimento)
                        Case Else
                            Permite = True
                    End Select
                    If Permite And sair Then
                        Dim Msg As String
                        ' Picks the plural or singular format string; both are filled with
                        ' DiasRestantes as {0}.
                        If DiasRestantes > 1 Then
                            Msg = My.Resources.Resources.M01_MSG_DIASRESTANTES
                        Else
                            Msg = My.Resources.Resources.M01_MSG_DIASRESTANTE
                        End If
                        gsNumeroRegistro = String.Format(Msg, DiasRestantes)
                    End If
                End If

                If Permite And sair Then
                    ' The registered name is read only on the pass that grants access and ends the
                    ' loop.
                    gsNomeRegistrado = reg.LerUsuario(False)
                End If
            Loop Until sair
        End With

        Return Permite
    End Function

    ''' <summary>
    ''' Método que ajusta data de vencimento não contabilizado no código.
    ''' </summary>
    ''' <returns>Um nova data de vencimento.</returns>
    Private Function AjustaVencimento(ByVal chavelicenca As String, ByVal datavenc As Date) As Date
        ' Keys and dates are paired by position, so both arrays must keep the same length and
        ' order; the match is exact and case-sensitive, and an unmatched key returns the incoming
        ' date.
        Dim vChaves() As String = {"B5FE77E62B6941C0AD377D2OC", _
                                                 "C563BD988F7C41D4A85B859CE"}

        Dim vDatasVenc() As Date = {#9/30/2022#, _
                                                #10/18/2022#}

        Dim ind As Integer = 0

        For Each Chave As String In vChaves
            If Chave.Equals(chavelicenca) Then
                datavenc = vDatasVenc(ind)
                Exit For
            End If
            ind += 1
        Next
        Return datavenc
    End Function

    ''' <summary>
    ''' Origem 1 warns that the demo is ending, 2 blocks an expired demo and 3 opens activation; any
    ''' other value returns False and leaves sair unchanged.
    ''' </summary>
    Private Function SolicitaRegistro(ByVal Origem As Integer, _
                                      ByVal nDiasRestante As Integer, _
                                      ByVal Id_Aplicativo As Integer, _
                                      ByRef sair As Boolean, _
                                      ByVal DataVencimento As Date) As Boolean
        On Error Resume Next
        Const DescricaoAplicativo As String = "COMANDA 3.1 NET"
        Dim ret As System.Windows.Forms.DialogResult = System.Windows.Forms.DialogResult.None

        Select Case Origem
            Case 1
                ' Avisa que o tempo de demonstração está terminando
                Dim Msg As String
                If nDiasRestante = 1 Then
                    Msg = My.Resources.Resources.M01_MSG_RESTAXDIA
                Else
                    Msg = My.Resources.Resources.M01_MSG_RESTAMXDIAS
                End If

                Msg = String.Format(Msg, nDiasRestante)

                With frmAvisoRegistro
                    .IdAplicativo = Id_Aplicativo
                    .TituloAplicativo = DescricaoAplicativo

                    .AplicativoLabel.Text = DescricaoAplicativo
                    With .AgradecimentoLabel
                        ' The label's current text serves as the format string, with the lowercase
                        ' name filling {0}.
                        .Text = String.Format(.Text, "comanda".ToLower)
                    End With
                    .AvisoPrazoLabel.Text = Msg
                    ret = .ShowDialog()
                    .Dispose()
                End With

                ' Continuar em período de demonstração
                sair = Not (ret = System.Windows.Forms.DialogResult.Yes)
                ' Yes and OK both grant access, but OK leaves sair True so the demo continues,
                ' while Yes clears it so the caller loops and rereads the registry.
                SolicitaRegistro = (ret = System.Windows.Forms.DialogResult.Yes) Or _
                                   (ret = System.Windows.Forms.DialogResult.OK)

            Case 2
                ' Bloqueia Demonstração 
                ' Avisa que o prazo terminou.
                ' Sair -> Sim ou Não

                With frmAvisoRegistro
                    .IdAplicativo = Id_Aplicativo
                    .TituloAplicativo = DescricaoAplicativo

                    .AplicativoLabel.Text = DescricaoAplicativo
                    With .AgradecimentoLabel
                        .Text = String.Format(.Text, "comanda".ToLower)
                    End With
                    .AvisoPrazoLabel.Text =
                        String.Format(My.Resources.Resources.M01_MSG_TERM_PRAZO_DEMO, DataVencimento.ToShortDateString)
                    ' Copies Label5's text into Label4, clears Label5 and disables the continue
                    ' button, so only Yes can grant access here.
                    .Label4.Text = frmAvisoRegistro.Label5.Text
                    .Label5.Text = ""                       'Frase auxuliar
                    .ContinuarButton.Enabled = False
                    ret = .ShowDialog()
                    .Dispose()
                End With

                ' Continuar em período de demonstração
                sair = Not (ret = System.Windows.Forms.DialogResult.Yes)
                SolicitaRegistro = ret = System.Windows.Forms.DialogResult.Yes

            Case 3
                ' Ativar registro 

                With frmAtivarRegistro
                    .IdAplicativo = Id_Aplicativo
                    ' Appends the application title to the form's caption.
                    .Text = .Text & Space(1) & My.Application.Info.Title
                    .Cancelar_Button.Text = My.Resources.Resources.M01_MSG_BOTAO_SAIR
                    ret = .ShowDialog()
                    .Dispose()
                End With

                ' Ativar registro
                sair = Not (ret = System.Windows.Forms.DialogResult.Yes)
                SolicitaRegistro = ret = System.Windows.Forms.DialogResult.Yes
        End Select

    End Function

    ''' <summary>
    ''' Takes the absolute disk serial and keeps its last six digits, or the whole string if
    ''' shorter; if the serial call fails, 122221 remains.
    ''' </summary>
    Public Function FSerialHD() As String
        On Error Resume Next
        Dim serie As New Decimal(122221)
        serie = Math.Abs(Serialwin32.NumeroSerialHD)
        Dim RetSerial As String
        RetSerial = serie.ToString
        RetSerial = Microsoft.VisualBasic.Right(RetSerial, 6)

        Return RetSerial

    End Function

    Public Function PastaDBIguais() As Boolean
        Return m_Inicial.gsPastaBancoDados = m_Inicial.gsPastaTrabalho
    End Function

    ''' <summary>
    ''' Keeps the last six characters of the CPU serial, substituting a fixed text when the
    ''' conversion yields an empty string.
    ''' </summary>
    Public Function FSerialCPU() As String
        On Error Resume Next
        Dim serie As Decimal
        Dim RetSerial As String
        serie = Serialwin32.NumeroSerialCPU()
        RetSerial = serie.ToString
        If RetSerial.Equals(String.Empty) Then RetSerial = "338A8"

        RetSerial = Microsoft.VisualBasic.Right(RetSerial, 6)
        Return RetSerial

    End Function

    ''' <summary>
    ''' Parses the text as a hexadecimal literal, so "FF" gives 255; any text that fails to convert
    ''' returns 0.
    ''' </summary>
    Public Function HexToDec(ByVal Hexa As String) As Decimal
        Try
            Return CDec("&H" & Hexa)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Removes dashes and regroups the characters in blocks of tamgrp; "ABCDEFGHIJ" with 5 gives
    ''' "ABCDE-FGHIJ". The length must be a multiple of tamgrp or Substring throws.
    ''' </summary>
    Public Function SeparaChave(ByVal Chave As String, ByVal tamgrp As Integer) As String
        Chave = Chave.Trim().Replace("-", "")
        Dim Tam As Integer = Chave.Length
        Dim cret As String = String.Empty

        For i As Integer = 1 To Tam Step tamgrp
            cret = cret & Chave.Substring(i - 1, tamgrp)
            ' Adds a dash after every group except the last: with length 10, i=1 passes (1<=5) and
            ' i=6 fails.
            If i <= Tam - tamgrp Then
                cret = cret & "-"
            End If
        Next
        Return cret
    End Function

    ''' <summary>
    ''' A date equal to the limit is allowed; a later date shows the limit message, and both Retorno
    ''' and the result become False.
    ''' </summary>
    Public Function PeriodoLicenciado(ByVal DataLanc As Date, Optional ByRef Retorno As Boolean = False) As Boolean
        If (DataLanc > m_Inicial.gDataLimiteLic) Then
            Retorno = False
            MensagemLicExercicio(m_Inicial.gDataLimiteLic)
            PeriodoLicenciado = False
        Else
            Retorno = True
            PeriodoLicenciado = True
        End If
        PeriodoLicenciado = Retorno And PeriodoLicenciado
    End Function

    Private Sub MensagemLicExercicio(ByVal DataLimite As Date)
        ' Fills the resource text with the limit date and the support contact details.
        Dim TextoMsg As String = String.Format(My.Resources.Resources.M01_AVISO_VENC_LICENCA, _
                                                     DataLimite.ToShortDateString, _
                                                     "suporte@mail.example",
                                                     "+55 11 900000000")

        Dim TitMsg As String = My.Resources.Resources.M01_TIT_LIC_PERIODO
        MessageBox.Show(TextoMsg, TitMsg)
    End Sub

    ''' <summary>
    ''' Avisa que data foi avançada e identifica a chave a ser informada para licenciamento
    ''' </summary>
    Private Function SeDataFoiAvancada(ByRef ActLock1 As ActiveLock17, ByRef reg As RegistroAplicativo) As Boolean
        ' Returns True only when the last recorded date is more than 12 hours ahead and no correct
        ' release password is entered; the caller then ends the process.
        On Error Resume Next
        Dim Permite As Boolean
        Dim ultdata As Date
        Dim ChaveDemonstrativa As String
        Dim msg As String
        Dim tit As String
        Dim SenhaLib As String
        Dim hs As Long
        Dim cb As Long

        ultdata = ActLock1.LastRunDate
        ' Only the value from UltimaData is kept, overwriting what LastRunDate returned.
        ultdata = ActLock1.UltimaData
        ' Warns separately when the last recorded date is more than ten days in the past.
        VerificaAvancoData(ultdata)

        ' Monta a string que deve ser informada para libera a utilização do aplicativo.
        ' Exibe msg para o usuário solicitando a senha de liberação.
        ' Armazena senha de liberação.
        ' Verifica consistencia da senha de liberação.
        ' Zera data de cancelamento.

        ChaveDemonstrativa = SeparaChave(reg.ChaveEnviar(ms_SoftwareCode, FSerialHD(), FSerialCPU(), PastaDBIguais, 210), 5)

        ' A last-run date well ahead of the current clock is taken to mean the system date was
        ' moved back.
        If ultdata > Date.Now.AddHours(12) Then

            Permite = True
            ' These two specific dates select the cancellation message instead of the date-change
            ' message.
            If ultdata = #1/1/2074# OrElse ultdata = #12/24/2424# Then
                msg = "A licença do aplicativo foi cancelada pelo usuário." & vbCrLf & _
                      "Para ativar a licença, solicite senha de liberação ao suporte." & vbCrLf & _
                      "Informe esta chave: " & ChaveDemonstrativa & vbCrLf & vbCrLf & _
                      "Clique em Ok para informar a senha ou em Cancelar para sair."
            Else
                msg = String.Format(My.Resources.Resources.M01_MSG_AVANCO_DATA, ultdata.ToShortDateString, ChaveDemonstrativa, vbCrLf)
            End If

            If MessageBox.Show(msg, "Date Windows", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Cancel Then
                End
            Else

                msg = My.Resources.Resources.M01_MSG_INF_SENHA_OBTIDA
                tit = My.Resources.Resources.M01_TIT_INF_SENHA_OBTIDA
                SenhaLib = InputBox(msg, tit)

                If SenhaLib.Trim.Length > 0 AndAlso IsNumeric(SenhaLib) Then
                    ' The stored password is read with 415860 as the second argument; if the
                    ' stored value equals that number or differs from the entered one, the entry
                    ' is checked, but re-entering the password already stored is ignored.
                    cb = CLng(reg.LerOutrosRegWin(kChaveLib, "415860", True))
                    If (cb = 415860) OrElse cb <> CLng(SenhaLib) Then

                        ' The expected password comes from today's date, the master key and 11; on
                        ' a match the last-run date is refreshed, the password is saved and False
                        ' is returned.
                        hs = CLng(CalculaSenhaAlternativa.SenhaAlternativa(Today, reg.SenhaMestra, 11))
                        If CLng(SenhaLib) = hs Then
                            ultdata = ActLock1.LastRunDate(True)
                            reg.SalvaOutrosRegWin(kChaveLib, SenhaLib, True)
                            Permite = False
                        Else
                            msg = My.Resources.Resources.M01_MSG_SENHA_LIB_NAO_CONFERE
                            tit = My.Resources.Resources.M01_TIT_SENHA_LIB_NAO_CONFERE
                            MessageBox.Show(msg, tit)
                        End If
                    End If
                End If
            End If
        End If

        Return Permite
    End Function

    Private Sub VerificaAvancoData(ByVal UltimaData As Date)
        On Error Resume Next
        Const IntervMaximoData As Long = 10
        Dim Hoje As Date = Today
        ' Days from the last recorded date to today; a last run 12 days ago gives 12, which
        ' exceeds 10 and shows the warning, where Cancel ends the process.
        Dim Intervalo As Long = Microsoft.VisualBasic.DateDiff(DateInterval.Day, UltimaData, Hoje)
        Dim msg As String
        Dim tit As String
        If Intervalo > IntervMaximoData Then
            msg = String.Format(My.Resources.Resources.M01_MSG_AVANCO_DATA_WINDOWS, IntervMaximoData)
            tit = String.Format(My.Resources.Resources.M01_TIT_DATA_SISTEMA, Hoje.ToShortDateString)
            If MessageBox.Show(msg, tit, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Cancel Then
                End
            End If
        End If
    End Sub

End Module
