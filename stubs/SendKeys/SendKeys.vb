' Stand-in for System.Windows.Forms.SendKeys, which under Mono's X11 driver delivers nothing (no keystroke
' reaches the focused control, "{TAB}" moves no focus) and whose parser rejects the "{c}" form (e.g. "{2}")
' that .NET accepts. The program types with it: Enter as "{TAB}" in the forms, the on-screen keypads ("{2}",
' "{Ç}"), "{ENTER}", arrows, "{BackSpace}", and "%(oS)" to reopen a menu. Each key is handed to the focused
' control as the message loop hands a real key press (WM_KEYDOWN, WM_CHAR, WM_KEYUP, each first through
' PreProcessControlMessage), so KeyPreview, the control's own handlers and its default (typing, Tab to the
' next control, the AcceptButton, caret moves) act as on Windows. Alt+letter opens the menu with that
' mnemonic. Mono reads Shift and Ctrl from the real keyboard, so only +{TAB} of the modified keys is done here.
Imports System.Reflection

Namespace Global.System.Windows.Forms

    Public NotInheritable Class SendKeys

        Private Const WM_KEYDOWN As Integer = &H100, WM_KEYUP As Integer = &H101, WM_CHAR As Integer = &H102

        Private Shared ReadOnly ProcJanela As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)

        Private Shared ReadOnly Nomes As New Dictionary(Of String, Keys)(StringComparer.OrdinalIgnoreCase) From {
            {"BACKSPACE", Keys.Back}, {"BS", Keys.Back}, {"BKSP", Keys.Back}, {"DEL", Keys.Delete}, {"ESC", Keys.Escape},
            {"INS", Keys.Insert}, {"PGUP", Keys.PageUp}, {"PGDN", Keys.PageDown}, {"BREAK", Keys.Cancel},
            {"SCROLLLOCK", Keys.Scroll}, {"PRTSC", Keys.PrintScreen}}

        Private Structure Tecla
            Public Codigo As Keys       ' virtual key
            Public Caractere As Char    ' the character it types (WM_CHAR), ChrW(0) for none
            Public Modos As Keys        ' Shift, Control, Alt
        End Structure

        Private Sub New()
        End Sub

        ''' <summary>Queues the keys: they reach the focused control once the running handler returns.</summary>
        Public Shared Sub Send(ByVal keys As String)
            Dim teclas As List(Of Tecla) = Analisa(keys)
            Dim janela As Form = If(Form.ActiveForm, Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.IsHandleCreated))
            If janela IsNot Nothing AndAlso janela.IsHandleCreated Then
                janela.BeginInvoke(New Action(Sub() Entrega(teclas)))
            Else
                Entrega(teclas)
            End If
        End Sub

        ''' <summary>Delivers the keys before returning.</summary>
        Public Shared Sub SendWait(ByVal keys As String)
            Entrega(Analisa(keys))
        End Sub

        ''' <summary>SendKeys syntax: plain characters, ~ (Enter), {c}, {NAME} or {NAME n}, +^% and ( ) groups.</summary>
        Private Shared Function Analisa(ByVal texto As String) As List(Of Tecla)
            Dim lista As New List(Of Tecla), modos As Keys = Keys.None, grupo As Keys = Keys.None, emGrupo As Boolean = False
            Dim i As Integer = 0
            Do While i < If(texto, "").Length
                Dim c As Char = texto(i)
                Select Case c
                    Case "+"c : modos = modos Or Keys.Shift
                    Case "^"c : modos = modos Or Keys.Control
                    Case "%"c : modos = modos Or Keys.Alt
                    Case "("c
                        If emGrupo Then Throw Invalida(texto)
                        emGrupo = True : grupo = modos : modos = Keys.None
                    Case ")"c
                        If Not emGrupo Then Throw Invalida(texto)
                        emGrupo = False : grupo = Keys.None
                    Case "{"c
                        ' From i + 2, so that "{}}" names the brace itself.
                        Dim fim As Integer = texto.IndexOf("}"c, Math.Min(i + 2, texto.Length))
                        If fim < 0 Then Throw Invalida(texto)
                        Dim nome As String = texto.Substring(i + 1, fim - i - 1), vezes As Integer = 1
                        Dim espaco As Integer = nome.LastIndexOf(" "c)
                        If nome.Length > 1 AndAlso espaco > 0 Then
                            If Not Integer.TryParse(nome.Substring(espaco + 1), vezes) Then Throw Invalida(texto)
                            nome = nome.Substring(0, espaco)
                        End If
                        Dim t As Tecla = Chave(nome, texto)
                        t.Modos = modos Or grupo
                        For n As Integer = 1 To vezes : lista.Add(t) : Next
                        modos = Keys.None
                        i = fim
                    Case "}"c : Throw Invalida(texto)
                    Case Else
                        Dim t As Tecla = Chave(If(c = "~"c, "ENTER", c.ToString), texto)
                        t.Modos = modos Or grupo
                        lista.Add(t)
                        modos = Keys.None
                End Select
                i += 1
            Loop
            If emGrupo Then Throw Invalida(texto)
            Return lista
        End Function

        ''' <summary>The key of one character or of a key name (Windows' names, and the Keys names).</summary>
        Private Shared Function Invalida(ByVal texto As String) As ArgumentException
            Return New ArgumentException("SendKeys string '" & texto & "' is not valid.")
        End Function

        Private Shared Function Chave(ByVal nome As String, ByVal texto As String) As Tecla
            Dim t As New Tecla
            If nome.Length = 1 Then
                Dim c As Char = nome(0)
                t.Caractere = c
                t.Codigo = If(c < ChrW(128) AndAlso (Char.IsLetterOrDigit(c) OrElse c = " "c), CType(AscW(Char.ToUpperInvariant(c)), Keys), Keys.Packet)
                Return t
            End If
            If Not Nomes.TryGetValue(nome, t.Codigo) AndAlso Not (Char.IsLetter(nome(0)) AndAlso [Enum].TryParse(nome, True, t.Codigo)) Then
                Throw Invalida(texto)
            End If
            Select Case t.Codigo   ' the keys for which TranslateMessage makes a WM_CHAR
                Case Keys.Enter : t.Caractere = ChrW(13)
                Case Keys.Back : t.Caractere = ChrW(8)
                Case Keys.Tab : t.Caractere = ChrW(9)
                Case Keys.Escape : t.Caractere = ChrW(27)
            End Select
            Return t
        End Function

        Private Shared Sub Entrega(ByVal teclas As List(Of Tecla))
            For Each t As Tecla In teclas
                Dim alvo As Control = Focado()
                If (t.Modos And Keys.Alt) <> 0 Then
                    AbreMenu(If(t.Caractere <> ChrW(0), t.Caractere, ChrW(t.Codigo)))
                ElseIf alvo Is Nothing Then
                    Continue For
                ElseIf t.Codigo = Keys.Tab AndAlso (t.Modos And Keys.Shift) <> 0 Then
                    Dim f As Form = alvo.FindForm
                    If f IsNot Nothing Then f.SelectNextControl(alvo, False, True, True, True)
                ElseIf Mensagem(alvo, WM_KEYDOWN, t.Codigo) AndAlso t.Caractere <> ChrW(0) Then
                    Mensagem(alvo, WM_CHAR, AscW(t.Caractere))
                End If
                alvo = Focado()
                If alvo IsNot Nothing AndAlso (t.Modos And Keys.Alt) = 0 Then Mensagem(alvo, WM_KEYUP, t.Codigo)
            Next
        End Sub

        ''' <summary>As the message loop: pre-processing first (dialog keys, Tab, AcceptButton), then the control's
        ''' WndProc. False when pre-processing took the key (then no WM_CHAR follows).</summary>
        Private Shared Function Mensagem(ByVal alvo As Control, ByVal msg As Integer, ByVal valor As Integer) As Boolean
            If alvo.IsDisposed Then Return False
            Dim m As Message = Message.Create(alvo.Handle, msg, New IntPtr(valor), New IntPtr(1))
            If alvo.PreProcessControlMessage(m) = PreProcessControlState.MessageProcessed OrElse alvo.IsDisposed Then Return False
            ProcJanela.Invoke(alvo, New Object() {m})
            Return True
        End Function

        ''' <summary>The control that has the keyboard focus, else the active control of the active form.</summary>
        Private Shared Function Focado() As Control
            For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToArray
                Dim c As Control = ComFoco(f)
                If c IsNot Nothing Then Return c
            Next
            Dim ativo As Control = Form.ActiveForm
            If ativo IsNot Nothing AndAlso CType(ativo, Form).ActiveMdiChild IsNot Nothing Then ativo = CType(ativo, Form).ActiveMdiChild
            Do While TypeOf ativo Is ContainerControl AndAlso CType(ativo, ContainerControl).ActiveControl IsNot Nothing
                ativo = CType(ativo, ContainerControl).ActiveControl
            Loop
            Return ativo
        End Function

        Private Shared Function ComFoco(ByVal pai As Control) As Control
            If pai.Focused Then Return pai
            For Each c As Control In pai.Controls
                Dim achado As Control = ComFoco(c)
                If achado IsNot Nothing Then Return achado
            Next
            Return Nothing
        End Function

        ''' <summary>Alt+letter: opens the item of that mnemonic in the open drop-down of the active form's menu,
        ''' or on the menu bar when none is open. Only items that have drop-downs are opened.</summary>
        Private Shared Sub AbreMenu(ByVal letra As Char)
            ' Without a window manager no form is active: the form of the focused control, else the menu's form.
            Dim foco As Control = Focado()
            Dim f As Form = If(Form.ActiveForm, If(foco Is Nothing, Nothing, foco.FindForm))
            If f Is Nothing Then f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.MainMenuStrip IsNot Nothing)
            Dim menu As MenuStrip = If(f Is Nothing, Nothing, If(f.MainMenuStrip, If(f.MdiParent Is Nothing, Nothing, f.MdiParent.MainMenuStrip)))
            If menu Is Nothing Then Return
            Dim itens As ToolStripItemCollection = menu.Items
            Dim aberto As ToolStripMenuItem = Nothing
            Do
                aberto = itens.OfType(Of ToolStripMenuItem).FirstOrDefault(Function(m) m.DropDown.Visible)
                If aberto IsNot Nothing Then itens = aberto.DropDownItems
            Loop While aberto IsNot Nothing
            Dim item As ToolStripMenuItem = itens.OfType(Of ToolStripMenuItem).FirstOrDefault(Function(m) m.Enabled AndAlso m.Visible AndAlso Control.IsMnemonic(letra, m.Text))
            If item Is Nothing Then Return
            If item.HasDropDownItems Then item.ShowDropDown() Else item.Select()
        End Sub

    End Class

End Namespace
