''' <summary>
''' Dialog that asks the user for a start and end date. Callers can set Data_Inicial, Data_Final,
''' Titulo and ChaveAjuda before showing it, then read both dates back from the pickers once
''' DialogResult is OK. Accept closes with OK only after DadosOk confirms the start is earlier than
''' the end, while Cancel closes with Cancel. Enter or Down in either picker moves focus onward, and
''' a help request opens the keyword stored by ChaveAjuda.
''' </summary>
Public Class frmSelecaoPeriodoData

    Private _sKeyHelp As String = String.Empty
    Public Property Data_Inicial() As Date
        Get
            Return DataInicial_DateTimePicker.Value
        End Get
        Set(ByVal Value As Date)
            ' The custom format is set before the value so the picker displays the assigned date
            ' in that format; the getter reads the picker directly, so it returns any change the
            ' user made.
            DataInicial_DateTimePicker.Format = DateTimePickerFormat.Custom
            DataInicial_DateTimePicker.CustomFormat = Oper_Diversas.FormatoDataStr(False, True, True, False)
            DataInicial_DateTimePicker.Value = Value
        End Set
    End Property
    Public Property Data_Final() As Date
        Get
            Return DataFinal_DateTimePicker.Value
        End Get
        Set(ByVal Value As Date)
            DataFinal_DateTimePicker.Format = DateTimePickerFormat.Custom
            DataFinal_DateTimePicker.CustomFormat = Oper_Diversas.FormatoDataStr(False, True, True, False)
            DataFinal_DateTimePicker.Value = Value
        End Set
    End Property
    Public WriteOnly Property Titulo() As String
        Set(Value As String)
            Titulo_Label.Text = Value
        End Set
    End Property

    Public WriteOnly Property ChaveAjuda() As String
        Set(Value As String)
            _sKeyHelp = Value
        End Set
    End Property

#Region " Form "

    Private Sub frmSelecaoPeriodo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.Calendario_ico

    End Sub

#End Region
    Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) _
        Handles Me.HelpRequested
        Help.ShowHelp(Me, m_Inicial.gsHelpFile, HelpNavigator.KeywordIndex, _sKeyHelp)

    End Sub
    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
    Private Sub Aceitar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceitar_Button.Click
        ' If validation fails, the form stays open with no DialogResult set, so the user can
        ' correct the dates.
        If (DadosOk()) Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub
    Private Sub DataTimePicker_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataInicial_DateTimePicker.KeyDown, DataFinal_DateTimePicker.KeyDown
        ' Sending Tab makes Enter or Down act like Tab, moving focus to the next control.
        If e.KeyValue = Keys.Enter Or e.KeyValue = Keys.Down Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub DateTimePicker_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles _
        DataInicial_DateTimePicker.KeyPress, DataFinal_DateTimePicker.KeyPress
        ' Marking Enter as handled stops the key press from being processed further after KeyDown
        ' has already moved focus.
        If (Asc(e.KeyChar) = Keys.Enter) Then e.Handled = True
    End Sub
    Private Function DadosOk() As Boolean
        DadosOk = False

        ' Equal values are rejected as well, and the comparison includes the time part. For
        ' example, with both dates on the same day and time, the message is shown, focus moves to
        ' the final picker, and the function returns its initial False.
        If (DataInicial_DateTimePicker.Value >= DataFinal_DateTimePicker.Value) Then
            MessageBox.Show(My.Resources.F32_MSG_DATA_FINAL_INVALIDA, My.Resources.ALL_TIT_DATA)
            DataFinal_DateTimePicker.Focus()
        Else
            Return True
        End If
    End Function

End Class
