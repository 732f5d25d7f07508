''' <summary>
''' A dialog that lets the user pick one date and turns it into a start and end moment, using a mode
''' chosen by the caller, and shows the resulting interval in a label. The caller sets the
''' write-only properties and Data_Inicial before showing the form, then reads Data_Inicial and
''' Data_Final after an OK result. Every change or validation of the picker goes through
''' AjustaDatasEApresenta, which rewrites both dates from the picker value. Modes 1, 2 and 5
''' recompute dates there; any other mode only copies the picker value into Data_Inicial and leaves
''' Data_Final as the caller set it.
''' </summary>
Public Class frmSelecaoData
    'Public Variable
    Public WriteOnly Property Opcao As Integer '1 - Diária / 2- Mensal / 3 - Seleciona Data / 4 - Sem seleção de opção / 5 - Mensal (Mes(DataInicial a DataInicial + 1 mes)
        Set(ByVal value As Integer)
            _Opcao = value
        End Set
    End Property
    Public WriteOnly Property HoraFechamentoCaixa As String
        Set(ByVal value As String)
            ' The value is appended to a short date string and parsed with CDate, so it must be a
            ' time text that parses in the current culture.
            _HoraFechamentoCaixa = value
        End Set
    End Property
    Public WriteOnly Property Formato As DateTimePickerFormat
        Set(ByVal value As DateTimePickerFormat)
            Data_DateTimePicker.Format = value
        End Set
    End Property
    Public WriteOnly Property FormatoData As String
        Set(ByVal value As String)
            Data_DateTimePicker.CustomFormat = value
        End Set
    End Property
    Public Property Data_Inicial As Date
        Get
            Return (_DataInicial)
        End Get
        Set(ByVal value As Date)
            _DataInicial = value
        End Set
    End Property
    Public Property Data_Final As Date
        Get
            Return (_DataFinal)
        End Get
        Set(ByVal value As Date)
            _DataFinal = value
        End Set
    End Property
    Public WriteOnly Property Titulo As String
        Set(ByVal value As String)
            Titulo_Label.Text = value
        End Set
    End Property
    Public WriteOnly Property ChaveAjuda As String
        Set(ByVal value As String)
            _sKeyHelp = value
        End Set
    End Property

    'Private Variables
    Private _Opcao As Integer = 2
    Private _HoraFechamentoCaixa As String = "00:00:00"
    Private _DataInicial As Date
    Private _DataFinal As Date
    Private _sKeyHelp As String = String.Empty

    Private Sub frmSelecaoData_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Icon = My.Resources.Calendario_ico
        ' Assigning the picker raises ValueChanged when the value differs, so the caller's
        ' Data_Inicial acts as a seed that is immediately recomputed for the chosen mode.
        Me.Data_DateTimePicker.Value = _DataInicial
        Me.Data_DateTimePicker.Focus()
        If _Opcao = 1 Or _Opcao = 5 Then        'Situação buscada na tela chamadora para o ToolTip de DataPicker para apresentação
            Me.ToolTip1.SetToolTip(Me.Data_DateTimePicker, My.Resources.F40_SELEC_A_DATA_RELATORIO)
        End If
    End Sub
    Private Sub Formulario_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, _sKeyHelp)
    End Sub
    Private Sub Aceitar_Button_Click(sender As Object, e As EventArgs) Handles Aceitar_Button.Click
        ' Disabling the button blocks a second click while the form is closing.
        Me.Aceitar_Button.Enabled = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancelar_Button_Click(sender As Object, e As EventArgs) Handles Cancelar_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Data_DateTimePicke_KeyDown(sender As Object, e As KeyEventArgs) Handles Data_DateTimePicker.KeyDown
        If e.KeyValue = Keys.Enter Or e.KeyValue = Keys.Down Then
            ' Enter or Down arrow moves focus onward, which triggers Validating and so recomputes
            ' the interval.
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub Data_DateTimePicker_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Data_DateTimePicker.KeyPress
        ' Keys.Enter is 13, the carriage-return character code, so the Enter character is
        ' swallowed after KeyDown has already tabbed away.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        End If
    End Sub
    Private Sub Data_DateTimePicker_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Data_DateTimePicker.Validating
        AjustaDatasEApresenta()
    End Sub
    Private Sub Data_DateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles Data_DateTimePicker.ValueChanged
        AjustaDatasEApresenta()
    End Sub
    Private Sub AjustaDatasEApresenta()
        _DataInicial = Me.Data_DateTimePicker.Value
        If _Opcao = 1 Then
            ' With closing time 00:00:00, picking day D gives D 00:00:01 to D+1 00:00:00, one day
            ' that starts just after the till closes.
            _DataInicial = CDate(_DataInicial.ToShortDateString & " " & _HoraFechamentoCaixa)
            _DataFinal = DateAdd(DateInterval.Day, 1, _DataInicial)
            _DataInicial = DateAdd(DateInterval.Second, 1, _DataInicial)
        ElseIf _Opcao = 2 Then
            ' The end becomes the day after DataFimMes's date at closing time, and the start is
            ' DataInicioMes's date at closing time plus one second, mirroring the daily window
            ' over a month.
            _DataFinal = DataFimMes(_DataInicial)
            _DataFinal = DateAdd(DateInterval.Day, 1, _DataFinal)
            _DataFinal = CDate(_DataFinal.ToShortDateString & " " & _HoraFechamentoCaixa)
            _DataInicial = DataInicioMes(_DataInicial)
            _DataInicial = CDate(_DataInicial.ToShortDateString & " " & _HoraFechamentoCaixa)
            _DataInicial = DateAdd(DateInterval.Second, 1, _DataInicial)
        ElseIf _Opcao = 5 Then
            _DataInicial = DataInicioMes(Me.Data_DateTimePicker.Value)
            _DataFinal = DataFimMes(_DataInicial)
            ' Writing the picker re-enters this method through ValueChanged; further re-entry
            ' happens only while the assignment still changes the value.
            Me.Data_DateTimePicker.Value = _DataFinal
        End If
        Me.Intervalo_Label.Text = DataStr(_DataInicial, True, False, False) & " a " & DataStr(_DataFinal, True, False, False)
    End Sub
End Class
