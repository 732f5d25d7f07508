Imports System.Reflection

''' <summary>
''' Answers the program's modal windows while an action runs on the test thread: each modal window
''' that opens is handed, in order, to the next answer given; message boxes left without an answer
''' are closed with their first button (OK / Yes). The texts of the message boxes are kept in
''' Mensagens, so a test can check the program's own message.
''' </summary>
Public Class Tela

    Public Shared ReadOnly Mensagens As New List(Of String)

    Public Shared Sub Responde(ByVal acao As Action, ByVal ParamArray respostas() As Action(Of Form))
        Dim fila As New Queue(Of Action(Of Form))(respostas)
        Dim vistos As New HashSet(Of Form)
        Dim erro As Exception = Nothing
        Using relogio As New Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' A window shown again (the same login dialog after a refusal) is answered again.
                    vistos.RemoveWhere(Function(f) Not f.Visible)
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                        If f.Modal AndAlso f.Visible AndAlso vistos.Add(f) Then
                            Dim texto As String = TextoMensagem(f)
                            If texto IsNot Nothing Then Mensagens.Add(texto)
                            Try
                                If fila.Count > 0 Then
                                    fila.Dequeue()(f)
                                ElseIf texto IsNot Nothing Then
                                    f.DialogResult = PrimeiroBotao(f)
                                Else
                                    Throw New InvalidOperationException("Janela sem resposta no teste: " & f.Name)
                                End If
                            Catch ex As Exception
                                erro = ex
                                f.DialogResult = Windows.Forms.DialogResult.Cancel
                            End Try
                        End If
                    Next
                End Sub
            relogio.Start()
            acao()
            relogio.Stop()
        End Using
        If erro IsNot Nothing Then Throw New Exception("Resposta a uma janela falhou", erro)
    End Sub

    ''' <summary>Answers a message box with the given result.</summary>
    Public Shared Function Botao(ByVal resultado As Windows.Forms.DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = resultado
    End Function

    ''' <summary>The text of a message box (Mono's MessageBoxForm), Nothing for other windows.</summary>
    Public Shared Function TextoMensagem(ByVal f As Form) As String
        Dim campo As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If campo Is Nothing Then Return Nothing
        Return CStr(campo.GetValue(f))
    End Function

    ''' <summary>A control of a form by its name, searched in all containers.</summary>
    Public Shared Function Controle(Of T As Control)(ByVal f As Control, ByVal nome As String) As T
        Return CType(f.Controls.Find(nome, True).Single, T)
    End Function

    Private Shared Function PrimeiroBotao(ByVal f As Form) As Windows.Forms.DialogResult
        Dim botoes = f.Controls.OfType(Of Button)().Where(Function(b) b.DialogResult <> Windows.Forms.DialogResult.None).OrderBy(Function(b) b.Left).ToList
        Return If(botoes.Count > 0, botoes(0).DialogResult, Windows.Forms.DialogResult.OK)
    End Function

End Class
