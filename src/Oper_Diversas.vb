Imports System.Data.SqlClient
Imports Comanda.Oper_Dados

Public Class Oper_Diversas

    ''' <summary>
    ''' Retorna um valor como formato monetário
    ''' </summary>
    ''' <param name="oValor">Valor a ser formatado</param>
    ''' <param name="QuantDecimal">Quantidade de decimais após a vírgula (Opcional. Padrão = 2)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function FormatoMonetario(ByVal oValor As Object, Optional ByVal QuantDecimal As Integer = 2) As String
        ' If CDec fails, the result is "0.00".
        Dim ValorDecimal As Decimal
        Dim sValor As String = String.Empty
        ValorDecimal = 0

        Try
            ' If Round throws because QuantDecimal is outside 0 to 28, the unrounded value from
            ' this line is kept.
            ValorDecimal = CDec(oValor)
            ValorDecimal = Math.Round(ValorDecimal, QuantDecimal)
        Catch ex As Exception
        End Try

        ' The pattern prints QuantDecimal decimals, after the rounding done before. Separators
        ' follow the current culture.
        sValor = ValorDecimal.ToString("###,###,##0" & If(QuantDecimal > 0, "." & New String("0"c, QuantDecimal), ""))

        Return sValor
    End Function

    ''' <summary>
    ''' Writes each bound control's value into the current row of its source. .NET's EndEdit does this
    ''' itself; Mono's does not, so a value set in code would not reach the row: called before EndEdit.
    ''' </summary>
    Public Shared Sub GravaVinculos(ByVal ParamArray Fontes() As BindingSource)
        For Each fonte As BindingSource In Fontes
            For Each b As Binding In fonte.CurrencyManager.Bindings
                b.WriteValue()
            Next
        Next
    End Sub

    ''' <summary>
    ''' Runs a form's Validating check on each of its fields, as .NET's Validate does for the focused one; False
    ''' at the first refusal. Mono's Validate does nothing, and a field the focus leaves keeps what its check
    ''' refused: called before saving.
    ''' </summary>
    Public Shared Function ValidaCampos(ByVal Verificacao As System.ComponentModel.CancelEventHandler, ByVal ParamArray Campos() As Control) As Boolean
        Dim e As New System.ComponentModel.CancelEventArgs
        For Each campo As Control In Campos
            Verificacao(campo, e)
            If e.Cancel Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Inclui Path (barra final) quando não existente ao adicionar nome de arquivo a um path.
    ''' </summary>
    ''' <param name="Caminho">Caminho do arquivo.</param>
    ''' <param name="NomeArq">Nome do arquivo.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function AddPath(ByVal Caminho As String, ByVal NomeArq As String) As String
        ' Trimming first means trailing spaces cannot hide a final backslash. A null argument
        ' throws here.
        Caminho = Caminho.Trim
        NomeArq = NomeArq.Trim
        ' A backslash is added only when both parts are non-empty and neither has one at the join,
        ' e.g. "C:\dados" and "a.txt" give "C:\dados\a.txt".
        If Caminho.Length > 0 AndAlso Caminho(Caminho.Length - 1) <> "\" Then
            If NomeArq.Length > 0 AndAlso NomeArq(0) <> "\" Then
                Caminho &= "\"
            End If
        End If
        Caminho &= NomeArq
        Return Caminho
    End Function

    ''' <summary>
    ''' Restrige entrada de teclado a apenas números.
    ''' </summary>
    ''' <param name="KeyChar">Caracter de entrada</param>
    ''' <param name="OpcaoDecimal">Número decimal ou não:
    ''' 0: Não.
    ''' 1: Sim (Padrão).
    ''' 2: Sim, permitindo entrada da Vírgula (import É o caracter digitado) - Ex: IP. Proibe entrada de ponto.
    ''' </param>
    ''' <param name="Liberar">Adicionar outros caracteres livres</param>
    ''' <remarks></remarks>
    Public Shared Sub SoNumero(ByRef KeyChar As Char, Optional ByVal OpcaoDecimal As Integer = 1, Optional ByVal Liberar As String = "")
        Dim iAsc As Integer, iAscDecimal As Integer, carac As Char

        ' Characters listed in Liberar are accepted before any other rule applies.
        For Each carac In Liberar
            If KeyChar = carac Then Exit Sub
        Next

        iAsc = AscW(KeyChar)

        Select Case iAsc
            ' Backspace (8) and digits 48 to 57 pass unchanged.
            Case 8

            Case 48 To 57

            Case 44, 46
                ' Where comma is the group separator, "5,25" parses as 525, so the decimal
                ' separator is the period (46). Otherwise it is the comma (44).
                If CDec("5,25") = 525 Then
                    iAscDecimal = 46
                Else
                    iAscDecimal = 44
                End If
                'Não é decimal?
                If OpcaoDecimal = 0 Then
                    'Sim, emite erro
                    KeyChar = Chr(0)

                ElseIf OpcaoDecimal = 1 Then
                    'Sim, envia caracter de entrada
                    If iAsc <> iAscDecimal Then
                        'Emite beep de erro 
                        KeyChar = Chr(0)
                    End If

                ElseIf OpcaoDecimal = 2 Then
                    'Tornado como vírgula para Br
                    If iAsc = 46 Then
                        ' In mode 2 both keys are accepted, and a period becomes a comma. Any
                        ' OpcaoDecimal other than 0, 1 or 2 lets either key through as typed.
                        KeyChar = ","
                    End If

                End If

            ' Every other key is rejected, including Enter, space and other control keys.
            Case Else
                KeyChar = Chr(0)
        End Select

    End Sub

    ''' <summary>
    ''' Bloqueia entrada do beep na tecla BackSpace.
    ''' </summary>
    ''' <param name="e">Variável do evento KeyPress</param>
    ''' <remarks></remarks>
    Public Shared Sub TiraBeep(ByRef e As KeyPressEventArgs)
        ' The input filters reject a key by setting it to Chr(0). Marking the event handled stops
        ' that character from reaching the control.
        If Asc(e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Proibe entrada de mais de uma vírgula ou ponto.
    ''' </summary>
    ''' <param name="KeyChar">Keychar</param>
    ''' <param name="Texto">Texto no componente</param>
    ''' <remarks></remarks>
    Public Shared Sub SoUmaDecimal(ByRef KeyChar As Char, ByVal Texto As String)
        If KeyChar = "," OrElse KeyChar = "." Then
            ' The key is escaped because the pattern is a regular expression and "." alone would
            ' match every character. Comma and period are counted separately, and the key is
            ' blocked when the text already holds it.
            If Occurs(Texto, System.Text.RegularExpressions.Regex.Escape(KeyChar)) >= 1 Then
                KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restringe entrada de teclado a apenas letras.
    ''' </summary>
    ''' <param name="KeyChar">Caracter de entrada</param>
    ''' <remarks></remarks>
    Public Shared Sub SoLetras(ByRef KeyChar As Char)
        Dim iAsc As Integer

        iAsc = AscW(KeyChar)

        Select Case iAsc
            Case 8

            ' Only ASCII letters A to Z and a to z are accepted. Accented letters and space are
            ' rejected.
            Case 65 To 90

            Case 97 To 122

            Case Else
                KeyChar = Chr(0)
        End Select
    End Sub

    ''' <summary>
    ''' Conta a ocorrência de um valor dentro de um texto.
    ''' </summary>
    ''' <param name="sTarget">Texto de origem da ocorrência.</param>
    ''' <param name="sSearch">Texto a ser pesquisado.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Occurs(ByVal sTarget As String, ByVal sSearch As String) As Integer
        ' sSearch is a regular expression, so callers must escape literal text. Matches are
        ' counted without overlap.
        Dim ex As New System.Text.RegularExpressions.Regex(sSearch)
        Return ex.Matches(sTarget).Count
    End Function

    ''' <summary>
    ''' Retorna o primeiro dia de um mês em data
    ''' </summary>
    ''' <param name="dData">Date</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DataInicioMes(ByVal dData As Date) As Date
        ' The time part is dropped, so the result is midnight of day 1.
        Return DateSerial(Year(dData), Month(dData), 1)
    End Function

    ''' <summary>
    ''' Retorna o último dia de um mês em data.
    ''' </summary>
    ''' <param name="dData">Mes a ser considerado</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DataFimMes(ByVal dData As Date) As Date
        ' The result is midnight of the last day, so a range that ends here leaves out later times
        ' on that day.
        Return DateSerial(Year(dData), Month(dData), NumDiasMes(dData))
    End Function

    ''' <summary>
    ''' Retorna a quantidade de dias de um mês e ano, informado em Date
    ''' </summary>
    ''' <param name="dData">Mês e ano a ser considerado</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NumDiasMes(ByVal dData As Date) As Integer
        Dim aDiasMes() As Integer = New Integer(11) {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
        Dim iDia As Integer = aDiasMes(Month(dData) - 1)
        ' February gets 29 in leap years.
        If iDia = 28 AndAlso Date.IsLeapYear(Year(dData)) Then iDia = 29
        Return iDia
    End Function

    ''' <summary>
    ''' Retorna a quantidade de dias de um mês e ano.
    ''' </summary>
    ''' <param name="Mes">Mês integer</param>
    ''' <param name="Ano">Ano integer</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NumDiasMes(ByVal Mes As Integer, ByVal Ano As Integer) As Integer
        ' DateSerial rolls over out-of-range months: month 13 becomes January of the next year and
        ' month 0 becomes December of the year before. If it throws, the function returns 0.
        On Error Resume Next
        Return NumDiasMes(DateSerial(Ano, Mes, 1))
    End Function

    ''' <summary>
    ''' Verifica se uma determinada string representa uma data.
    ''' </summary>
    ''' <param name="strData">Conteúdo a ser verificado</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function VerData(ByVal strData As String, Optional Mensagem As Boolean = True) As Boolean
        Try
            ' DateValue parses using the current culture and ignores any time part.
            Dim strDt As Date = DateValue(strData)
            Return True
        Catch
            If Mensagem Then MessageBox.Show(My.Resources.ALL_MSG_DATA_INVALIDA, My.Resources.ALL_TIT_DATA, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Retorna String com formatação de data em maioria para Sql ou para uso em ComboBox
    ''' </summary>
    ''' <param name="dData">Data no formato date.</param>
    ''' <param name="ComHoras">Incluir Horário na String.</param>
    ''' <param name="SemSegundos">Exibir horários sem segundos</param>
    ''' <param name="AnoDoisDigitos">Exibir o ano com dois dígitos</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DataStr(ByVal dData As Date, Optional ByVal ComHoras As Boolean = True, _
                                   Optional ByVal SemSegundos As Boolean = False, _
                                   Optional ByVal AnoDoisDigitos As Boolean = False) As String
        Dim sData As String = dData.ToShortDateString
        Dim sHora As String

        If AnoDoisDigitos Then
            ' In custom formats "/" is replaced by the culture's date separator.
            sData = String.Format(FormatoDataStr(True, False), dData)
        Else
            sData = dData.ToShortDateString
        End If

        If ComHoras Then
            sHora = "HH:mm:ss"
            ' HH is the 24-hour clock.
            If SemSegundos Then sHora = "HH:mm"
            sData &= " " & dData.ToString(sHora)
        End If

        sData = sData.Trim

        Return sData
    End Function
    ''' <summary>
    ''' Retorna string com formatação de data com endereço para Sql, para String de Formato para ComboBoxEdit
    ''' </summary>
    ''' <param name="ParaStrFormat">Retornar no formato para uso no TextEdit.</param>
    ''' <param name="Ano4Digitos">Anos com 4 dígitos.</param>
    ''' <param name="ComHorasMMss">Inclui hora e minuto.</param>
    ''' <param name="ComHorasMM">Inclui hora, minuto e segundo.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function FormatoDataStr(Optional ByVal ParaStrFormat As Boolean = True, Optional ByVal Ano4Digitos As Boolean = True, _
                                          Optional ByVal ComHorasMMss As Boolean = False, Optional ByVal ComHorasMM As Boolean = False) As String
        Dim sFormatoData As String = "dd/MM/yyyy"

        ' Only "en-US" gets month-first order. Every other language value gets day-first order.
        If m_Inicial.gs_language = "en-US" Then
            If Ano4Digitos Then
                sFormatoData = "MM/dd/yyyy"
                ' ComHorasMMss adds hours and minutes, and ComHorasMM adds seconds as well. If
                ' both are set, ComHorasMMss wins.
                If ComHorasMMss Then
                    sFormatoData = "MM/dd/yyyy HH:mm"
                ElseIf ComHorasMM Then
                    sFormatoData = "MM/dd/yyyy HH:mm:ss"
                End If
            Else
                sFormatoData = "MM/dd/yy"
                If ComHorasMMss Then
                    sFormatoData = "MM/dd/yy HH:mm"
                ElseIf ComHorasMM Then
                    sFormatoData = "MM/dd/yy HH:mm:ss"
                End If
            End If
        Else
            If Ano4Digitos Then
                sFormatoData = "dd/MM/yyyy"
                If ComHorasMMss Then
                    sFormatoData = "dd/MM/yyyy HH:mm"
                ElseIf ComHorasMM Then
                    sFormatoData = "dd/MM/yyyy HH:mm:ss"
                End If
            Else
                sFormatoData = "dd/MM/yy"
                If ComHorasMMss Then
                    sFormatoData = "dd/MM/yy HH:mm"
                ElseIf ComHorasMM Then
                    sFormatoData = "dd/MM/yy HH:mm:ss"
                End If
            End If
        End If

        ' This wraps the pattern as a composite format item for String.Format, e.g.
        ' "{0:dd/MM/yy}".
        If ParaStrFormat Then sFormatoData = "{0:" & sFormatoData & "}"

        Return sFormatoData
    End Function

    ''' <summary>
    ''' Retorna string com formatação de data com endereço para Sql
    ''' </summary>
    ''' <param name="dData">Data no formato date.</param>
    ''' <param name="ComHoras">Incluir Horario na String.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DataSql(ByVal dData As Date, Optional ByVal ComHoras As Boolean = False, _
                                   Optional ByVal Caracter As String = "#") As String
        Dim sData As String
        Dim iDia As Integer, iMes As Integer, iAno As Integer

        iMes = Month(dData)
        iDia = DateAndTime.Day(dData)
        iAno = Year(dData)

        ' The order is always month/day/year, whatever the culture, with no zero padding. Month 3,
        ' day 5 of year 2024 gives #3/5/2024#.
        sData = iMes.ToString.Trim & "/" & iDia.ToString.Trim & "/" & iAno.ToString.Trim

        If ComHoras = True Then
            ' The date variables are reused here to hold hour, minute and second. A time of 9 h 5
            ' min 7 s is written 9:5:7.
            iAno = Hour(dData)
            iDia = Minute(dData)
            iMes = Second(dData)
            sData = sData & " " & iAno.ToString.Trim & ":" & iDia.ToString.Trim & ":" & iMes.ToString.Trim
        End If

        Return Caracter & sData & Caracter
    End Function

    ''' <summary>
    ''' Retorna String com formatação de data em maioria para Sql ou para uso em ComboBox
    ''' </summary>
    ''' <param name="sData">Data no formato String.</param>
    ''' <param name="ComHoras">Incluir Horario na String.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DataSql(ByVal sData As String, Optional ByVal ComHoras As Boolean = False, _
                                   Optional ByVal Caracter As Integer = 35) As String
        Try
            ' Caracter is a character code. The default 35 is "#". CDate parses using the current
            ' culture.
            sData = DataSql(CDate(sData), ComHoras, Chr(Caracter))
        Catch ex As Exception
            MessageBox.Show("Error in date!", "Date", MessageBoxButtons.OK)
            ' A text that cannot be parsed gives only the two delimiters, after a message box.
            Return Chr(Caracter) & Chr(Caracter)
        End Try

        Return sData
    End Function

    ''' <summary>
    ''' Temporizador para rotinas.
    ''' </summary>
    ''' <param name="segundos">Quantidade de segundos para temporização.</param>
    ''' <remarks></remarks>
    Public Shared Sub Temporizador(ByVal segundos As Integer)
        ' This blocks the calling thread. On the UI thread the forms stop responding until it
        ' returns.
        System.Threading.Thread.Sleep(segundos * 1000)
    End Sub

    ''' <summary>
    ''' Centra um formulário dentro do MDI.
    ''' </summary>
    ''' <param name="frmX">Formulário a ser posicionado</param>
    ''' <param name="frmMDI">MDI pai</param>
    ''' <remarks></remarks>
    Public Shared Sub CentraFormulario(ByVal frmX As Form, ByVal frmMDI As Form)
        ' The positions come from the outer sizes of both forms. "/" gives a Double, which is
        ' rounded half to even when assigned. A child larger than the parent gets a negative
        ' position.
        frmX.Top = (frmMDI.Height - 100 - frmX.Height) / 2
        frmX.Left = (frmMDI.Width - 10 - frmX.Width) / 2
    End Sub
End Class
