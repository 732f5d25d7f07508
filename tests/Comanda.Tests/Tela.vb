Imports System.Reflection

''' <summary>
''' Answers the program's modal windows while an action runs on the test thread. Each window that
''' opens is handed, in order, to the next window answer given; a message box takes the next answer
''' made with Botao, if that is the next answer, else it is closed with its first button (OK / Yes).
''' The texts of the message boxes are kept in Mensagens, so a test can check the program's own message.
''' </summary>
Public Class Tela

    Public Shared ReadOnly Mensagens As New List(Of String)
    Private Shared ReadOnly RespostasMensagem As New HashSet(Of Action(Of Form))

    Public Shared Sub Responde(ByVal acao As Action, ByVal ParamArray respostas() As Action(Of Form))
        Dim fila As New List(Of Action(Of Form))(respostas)
        Dim vistos As New HashSet(Of Form), novos As New HashSet(Of Form)
        Dim erro As Exception = Nothing
        Using relogio As New Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' A window shown again (the same login dialog after a refusal) is answered again.
                    vistos.RemoveWhere(Function(f) Not f.Visible)
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                        ' A window is answered on the tick after it appears, when its Load has run.
                        If Not (f.Modal AndAlso f.Visible) OrElse vistos.Contains(f) Then Continue For
                        If novos.Add(f) Then Continue For
                        novos.Remove(f)
                        If vistos.Add(f) Then
                            Dim texto As String = TextoMensagem(f)
                            If texto IsNot Nothing Then Mensagens.Add(texto)
                            Try
                                Dim resposta As Action(Of Form) = Nothing
                                If texto Is Nothing Then
                                    resposta = fila.FirstOrDefault(Function(r) Not RespostasMensagem.Contains(r))
                                    If resposta Is Nothing Then Throw New InvalidOperationException("Janela sem resposta no teste: " & f.Name)
                                ElseIf fila.Count > 0 AndAlso RespostasMensagem.Contains(fila(0)) Then
                                    resposta = fila(0)
                                Else
                                    resposta = Botao(PrimeiroBotao(f))
                                End If
                                fila.Remove(resposta)
                                resposta(f)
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
        If erro IsNot Nothing Then Throw New Exception("Resposta a uma janela falhou; mensagens: " & String.Join(" | ", Mensagens), erro)
    End Sub

    ''' <summary>An answer for a message box: closes it with the given result.</summary>
    Public Shared Function Botao(ByVal resultado As Windows.Forms.DialogResult) As Action(Of Form)
        Dim resposta As Action(Of Form) = Sub(f) f.DialogResult = resultado
        RespostasMensagem.Add(resposta)
        Return resposta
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
        Dim botoes As MessageBoxButtons = CType(f.GetType.GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
        Select Case botoes
            Case MessageBoxButtons.YesNo, MessageBoxButtons.YesNoCancel : Return Windows.Forms.DialogResult.Yes
            Case MessageBoxButtons.RetryCancel : Return Windows.Forms.DialogResult.Retry
            Case MessageBoxButtons.AbortRetryIgnore : Return Windows.Forms.DialogResult.Abort
            Case Else : Return Windows.Forms.DialogResult.OK
        End Select
    End Function

End Class

''' <summary>The program's windows as the tests reach them: its forms, its private handlers and fields.</summary>
Public Module Janelas

    Friend Const Privado As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Friend Function Formularios() As Global.Comanda.My.MyProject.MyForms
        Return Global.Comanda.My.MyProject.Forms
    End Function

    ''' <summary>Closes the main window and so every child; respostas answer the questions it asks.</summary>
    Public Sub Fecha(ByVal ParamArray respostas() As Action(Of Form))
        Tela.Responde(Sub()
                          Formularios.MDIParent1.Close()
                          Application.DoEvents()
                      End Sub, respostas)
    End Sub

    ''' <summary>Closes the main window and so every child ("close the open windows?" Yes, "save?" No).</summary>
    Public Sub FechaSemSalvar()
        Fecha(Tela.Botao(Windows.Forms.DialogResult.Yes), Tela.Botao(Windows.Forms.DialogResult.No), Tela.Botao(Windows.Forms.DialogResult.No))
    End Sub

    ''' <summary>Runs a private MDIParent1 menu handler, as a click on its menu item does.</summary>
    Public Sub Menu(ByVal handler As String)
        Evento(Formularios.MDIParent1, handler)
    End Sub

    ''' <summary>Runs a private event handler of a form, as the control's event does.</summary>
    Public Sub Evento(ByVal alvo As Object, ByVal handler As String, Optional ByVal e As EventArgs = Nothing, Optional ByVal remetente As Object = Nothing)
        alvo.GetType.GetMethod(handler, Privado).Invoke(alvo, New Object() {If(remetente, alvo), If(e, EventArgs.Empty)})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs an action on a modal window once its own message loop runs, so the message boxes the
    ''' action opens are answered too (Tela's timer does not tick inside its own answers).
    ''' </summary>
    Public Sub Depois(ByVal f As Form, ByVal acao As Action)
        f.BeginInvoke(acao)
    End Sub

    ''' <summary>A control's controls, at every depth.</summary>
    Public Function Todos(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Todos(x)))
    End Function

    Public Function Campo(ByVal alvo As Object, ByVal nome As String) As Object
        Return alvo.GetType.GetField(nome, Privado).GetValue(alvo)
    End Function

End Module
