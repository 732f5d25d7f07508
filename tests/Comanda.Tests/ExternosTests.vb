Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports System.Reflection

''' <summary>
''' Printing (J23 tickets, J44 reports off the monitor, the VB 6.0 print mode) and the outside programs (J76–J87, J91): the CUPS
''' queue of README "Printing", the stand-ins of stubs/ (PrintCupom.exe, Calc.EXE, PedidosMonitor.exe,
''' comanda_socket_v3.exe, built beside Comanda.exe) and the SMTP stand-in stubs/smtp/smtp.py, reached through the
''' program's own code. The licence state lives in Comanda.exe.config beside the program: each test puts it back.
''' </summary>
Public Class ExternosTests
    Implements IDisposable

    ''' <summary>The CUPS queue that .ci/run adds (cups-pdf: its PDF files land in ~/PDF).</summary>
    Private Const Fila As String = "PDF"
    ''' <summary>
    ''' Flags for reaching non-public instance members by reflection: the form's ListView1_Click
    ''' handler in J23 and Control.OnHelpRequested in J77.
    ''' </summary>
    Private Shared ReadOnly Privado As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    ''' <summary>
    ''' Folder of the assembly that defines MDIParent1. The stub programs write their logs here, the
    ''' language subfolders such as "en" live here, and J80 points SystemRoot at it.
    ''' </summary>
    Private Shared ReadOnly PastaPrograma As String = Path.GetDirectoryName(GetType(MDIParent1).Assembly.Location)
    ''' <summary>
    ''' The program's configuration file, named by appending ".config" to the assembly path, as .NET
    ''' does for an executable.
    ''' </summary>
    Private Shared ReadOnly ConfigExe As String = GetType(MDIParent1).Assembly.Location & ".config"
    ''' <summary>
    ''' Text of the config file as it was before the test. Dispose writes it back, so port, language
    ''' or licence settings one test saves do not reach the next.
    ''' </summary>
    Private ReadOnly mConfigExe As String

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test: a fresh
    ''' environment, two m_Inicial globals set to fixed values, and a snapshot of the config file.
    ''' </summary>
    Public Sub New()
        AmbienteTeste.Novo()
        m_Inicial.gidNivel = 0
        m_Inicial.gidPapel = 1
        mConfigExe = File.ReadAllText(ConfigExe)
    End Sub

    ''' <summary>
    ''' Runs after each test. ToArray copies the open forms first, because closing a form removes it
    ''' from Application.OpenForms while the loop walks it. Then the config, the VB6 print flag, the
    ''' language and both cultures go back to their defaults, since several tests change them.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            f.Close()
        Next
        File.WriteAllText(ConfigExe, mConfigExe)
        m_Inicial.gbPrintModovb6 = False
        m_Inicial.gs_language = "pt-BR"
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("pt-BR")
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

#Region "Helpers"

    ''' <summary>Waits for a condition (an outside program, the print queue), letting the windows run.</summary>
    Private Shared Function Espera(ByVal condicao As Func(Of Boolean), Optional ByVal segundos As Integer = 60) As Boolean
        ' Polls every 200 ms until the condition holds or the deadline passes; the default 60 s
        ' gives about 300 polls. DoEvents keeps the message loop running, so the program's windows
        ' and timers move on while the test waits. A timeout returns False instead of throwing,
        ' and the caller decides whether that fails the test.
        Dim limite As Date = Now.AddSeconds(segundos)
        Do Until condicao()
            If Now > limite Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(200)
        Loop
        Return True
    End Function

    ''' <summary>A product of the kitchen (place 1) and one pending order of it on account 5.</summary>
    Private Shared Sub PedidoPendente(ByVal produto As String)
        ' Product 1 sits on place 1 at price 45. One pending Comanda row on account 5 has quantity
        ' 2 and an observation; the printed "2 UN" and "Obs.:" lines checked later come from these
        ' values.
        Sql("INSERT INTO Produtos (Id_Produto, Nome, Preco, Id_Local, Id_Un) VALUES (1, @Nome, 45, 1, 0)", "@Nome", produto)
        Sql("INSERT INTO Contas (Id_Conta, Nome) VALUES (5, 'Mesa 05')")
        Sql("INSERT INTO Comanda (Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data, Id_Garcom, PedidoPendente, ObservPedido) " &
            "VALUES ('.', 5, 1, 2, 45, @Data, 1, True, 'sem cebola')", "@Data", Now)
    End Sub

    Private Shared Function PastaPdf() As String
        ' The folder where the queue's PDF files are expected, under the user's profile.
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
    End Function

    Friend Shared Function PdfsAgora() As HashSet(Of String)
        ' Snapshot of the PDF paths present now, or an empty set when the folder does not exist
        ' yet. Tests take it before printing so the new files show up as a set difference.
        Return New HashSet(Of String)(If(Directory.Exists(PastaPdf), Directory.GetFiles(PastaPdf, "*.pdf"), {}))
    End Function

    ''' <summary>The text (pdftotext) of the PDF files the queue wrote since "antes", once one holds "esperado".</summary>
    Friend Shared Function TextoImpresso(ByVal antes As HashSet(Of String), ByVal esperado As String) As String
        ' Each poll extracts the text of every PDF that is not in "antes" again and joins the
        ' results with line feeds. A file still being written on an early poll is therefore read
        ' again later. On timeout the last text is still returned, so the caller's Contains
        ' assertion fails and shows what was printed.
        Dim texto As String = String.Empty
        Espera(Function()
                   texto = String.Join(vbLf, PdfsAgora.Except(antes).Select(AddressOf TextoPdf))
                   Return texto.Contains(esperado)
               End Function)
        Return texto
    End Function

    Private Shared Function TextoPdf(ByVal arquivo As String) As String
        ' "-layout" keeps the column layout, and "-" as the output file sends the text to standard
        ' output, read as UTF-8. The path is quoted so spaces survive.
        Using p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & arquivo & """ -") With {
                                               .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
            ' Standard output is read to the end before WaitForExit, so a full pipe cannot stall
            ' pdftotext while the test waits for it to exit.
            Dim texto As String = p.StandardOutput.ReadToEnd
            p.WaitForExit()
            Return texto
        End Using
    End Function

    ''' <summary>Points a place at the queue for this computer, with printing on (as Cadastros ▸ Locais saves it).</summary>
    Private Shared Sub LocalNaFila(ByVal idLocal As Integer, Optional ByVal ondeEnviar As Integer = 0)
        ' Both tables must name the queue: Locais carries the send flag and OndeEnviarPedido (0 by
        ' default), and LocalTerminal carries the printer for terminal 1. J23 checks the same
        ' columns after saving through the form.
        Sql("UPDATE Locais SET EnviarRelatorio = True, Impressora = @Fila, OndeEnviarPedido = @Onde WHERE Id_Local = @Id",
            "@Fila", Fila, "@Onde", ondeEnviar, "@Id", idLocal)
        Sql("UPDATE LocalTerminal SET Impressora = @Fila WHERE Id_Local = @Id AND Id_Terminal = 1", "@Fila", Fila, "@Id", idLocal)
    End Sub

    ''' <summary>The line a stand-in of stubs/ appends to its log beside itself, once it is there.</summary>
    Private Shared Function LinhaDoSubstituto(ByVal log As String) As String
        ' Waits up to 30 s for the log in the program folder, and the failure message names the
        ' log. Trim drops the trailing newline so StartsWith and EndsWith compare the text alone.
        Dim arquivo As String = Path.Combine(PastaPrograma, log)
        Assert.True(Espera(Function() File.Exists(arquivo), 30), log & " não apareceu")
        Return File.ReadAllText(arquivo).Trim
    End Function

    Private Shared Sub ApagaLog(ByVal log As String)
        ' Tests delete the log before starting a program, so LinhaDoSubstituto cannot pick up a
        ' line from an earlier run. File.Delete does not throw when the file is absent.
        File.Delete(Path.Combine(PastaPrograma, log))
    End Sub

    ''' <summary>Shows the main window as the program does and logs in as admin.</summary>
    Private Shared Function Inicia() As MDIParent1
        ' Clearing the messages keeps whatever the login showed out of the later Tela.Mensagens
        ' assertions.
        Dim janela As MDIParent1 = AmbienteTeste.Entra()
        Tela.Mensagens.Clear()
        Return janela
    End Function

#End Region

#Region "Printing (J23, J44)"

    <Fact>
    Public Sub J23_pedido_sai_na_impressora_escolhida_em_Locais()
        ' Precondition: the queue must be installed. The test then sends with printing off (the
        ' item stays pending), turns printing on through the Locais form, and sends again (a PDF
        ' appears and the item is no longer pending).
        Assert.True(PrinterSettings.InstalledPrinters.Cast(Of String).Contains(Fila), "Fila de impressão ausente: README, Impressão")
        ' Printing is still off for the kitchen: nothing is sent, the item stays pending and the message says so.
        PedidoPendente("Feijoada completa")
        ' A second pending item for the same place, without an observation, so two items wait. The
        ' Regex count below proves they produce one message line for the place, not one per item.
        Sql("INSERT INTO Comanda (Controle, Id_Conta, Id_Produto, Quantidade, Preco, Data, Id_Garcom, PedidoPendente) VALUES ('.', 5, 1, 1, 45, @Data, 1, True)", "@Data", Now)
        Tela.Responde(Sub() Call New Relatorios().EnviaPedidoProdutos(5, "Mesa 05", 1, "João"))
        ' One line for the place, however many of its items wait.
        Assert.Single(Text.RegularExpressions.Regex.Matches(Tela.Mensagens.Single, "COZINHA: pedido não enviado"))
        ' The failed send leaves the item pending.
        Assert.True(CBool(Valor("SELECT PedidoPendente FROM Comanda")))
        Dim f As New frmCadastroLocais
        f.Show()
        Application.DoEvents()
        Try
            ' The printer combo must list the installed queue before it can be chosen.
            Assert.Contains(Fila, f.Impressora_ComboBox.Items.Cast(Of Object).Select(Function(i) i.ToString))
            ' Setting Selected does not raise the list's Click event, so the handler that loads
            ' the COZINHA record into the fields is invoked directly through reflection.
            Dim item As ListViewItem = f.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "COZINHA")
            item.Selected = True
            Tela.Responde(Sub() f.GetType.GetMethod("ListView1_Click", Privado).Invoke(f, {f.ListView1, EventArgs.Empty}))
            f.Impressora_ComboBox.SelectedItem = Fila
            f.EnviarRelatorio_CheckBox.Checked = True
            Tela.Responde(Sub() f.BindingNavigatorSaveItem.PerformClick())
        Finally
            ' Closing inside Finally keeps the form from staying open when an assertion fails; the
            ' question raised on close is answered No.
            Tela.Responde(Sub() f.Close(), Tela.Botao(Windows.Forms.DialogResult.No))
        End Try
        ' After saving, the form has written the printer for terminal 1 into LocalTerminal and the
        ' send flag into Locais.
        Assert.Equal(Fila, Valor("SELECT Impressora FROM LocalTerminal WHERE Id_Local = 1 AND Id_Terminal = 1"))
        Assert.True(CBool(Valor("SELECT EnviarRelatorio FROM Locais WHERE Id_Local = 1")))
        ' Cleared so the final Single sees only the message of the second send.
        Tela.Mensagens.Clear()

        Dim antes As HashSet(Of String) = PdfsAgora()
        Tela.Responde(Sub() Call New Relatorios().EnviaPedidoProdutos(5, "Mesa 05", 1, "João"))
        ' Waits until a new PDF contains the product name, then checks the header, account,
        ' waiter, quantity and observation in the same text.
        Dim texto As String = TextoImpresso(antes, "Feijoada completa")
        Assert.Contains("PEDIDO 00001 - COZINHA", texto)
        Assert.Contains("Mesa 05", texto)
        Assert.Contains("Garçom: João", texto)
        ' A regex, because -layout pads the columns with a variable number of spaces between "UN"
        ' and the product.
        Assert.Matches("2 UN +Feijoada completa", texto)
        Assert.Contains("Obs.: sem cebola", texto)
        ' Once the order has printed, the row is no longer pending.
        Assert.False(CBool(Valor("SELECT PedidoPendente FROM Comanda")))
        Assert.Contains("COZINHA", Tela.Mensagens.Single)
    End Sub

    <Fact>
    Public Sub J44_relatorio_fora_do_monitor_sai_na_impressora_de_Relatorios()
        ' Place 4 is pointed at the queue, where this report is expected to print. Valor01 of
        ' 150.5 must come out as "150,50", with the pt-BR decimal comma and two decimals.
        LocalNaFila(4)
        Sql("UPDATE SaldoCaixa SET Valor01 = 150.5 WHERE Id = 1")
        Dim principal As New MDIParent1
        Dim antes As HashSet(Of String) = PdfsAgora()
        Try
            ' With "on the monitor" unchecked, the report goes to the printer instead of a
            ' frmMonitor window. The print confirmation is answered Yes, and the last two
            ' assertions check that message and that no monitor opened.
            principal.NoMonitor_ToolStripMenuItem.Checked = False
            Tela.Responde(Sub() principal.Relatorio_AcumuladoNoCaixa_ToolStripMenuItem.PerformClick(), Tela.Botao(Windows.Forms.DialogResult.Yes))
        Finally
            ' The main window is disposed before the test waits for the PDF.
            principal.Dispose()
        End Try
        ' Trimmed, so any spaces around the resource text do not break the Contains check on the
        ' PDF text.
        Dim titulo As String = Global.Comanda.My.Resources.Resources.R08_TIT_ACUMULADO_NO_CAIXA.Trim
        Dim texto As String = TextoImpresso(antes, titulo)
        Assert.Contains(titulo, texto)
        Assert.Contains("150,50", texto)
        Assert.Contains("T O T A L", texto)
        Assert.Equal(Global.Comanda.My.Resources.Resources.ALL_REL_TIT_CONFIRME_IMPRESSAO, Tela.Mensagens.Single)
        Assert.Empty(Application.OpenForms.OfType(Of frmMonitor))
    End Sub

    <Fact>
    Public Sub Modo_VB6_entrega_o_pedido_ao_PrintCupom()
        LocalNaFila(1)
        PedidoPendente("Moqueca de peixe")
        ' The VB6 mode flag is stored in Parametros and only reaches m_Inicial.gbPrintModovb6
        ' through LerDadosParametros. The assertion below confirms it did; Dispose sets it back to
        ' False.
        Sql("UPDATE Parametros SET PrintModoVB6 = True WHERE Id = 1")
        Dim principal As New MDIParent1
        principal.LerDadosParametros(1)
        principal.Dispose()
        Assert.True(m_Inicial.gbPrintModovb6)
        ApagaLog("PrintCupom.txt")

        Tela.Responde(Sub() Call New Relatorios().EnviaPedidoProdutos(5, "Mesa 05", 1, "João", False))
        ' In this mode the order goes to PrintCupom.exe, not to a PDF. Its log line must start
        ' with "--- ", name the queue and font, and hold the item line, and the item must no
        ' longer be pending.
        Dim impresso As String = LinhaDoSubstituto("PrintCupom.txt")
        Assert.StartsWith("--- ", impresso)
        Assert.Contains("impressora: " & Fila & "; fonte: Courier New 8", impresso)
        Assert.Contains("2 UN Moqueca de peixe", impresso)
        Assert.False(CBool(Valor("SELECT PedidoPendente FROM Comanda")))
    End Sub

    <Fact>
    Public Sub Impressora_inexistente_recebe_a_mensagem_do_programa()
        Dim impresso As Boolean = True
        ' Starts at True, so the assertion proves PrintDocumento itself returned False for an
        ' unknown printer. The message it shows must begin with "erro imprimir: ".
        Tela.Responde(Sub() impresso = Imprime.PrintDocumento("Texto", "Impressora que não existe"))
        Assert.False(impresso)
        Assert.StartsWith("erro imprimir: ", Tela.Mensagens.Single)
    End Sub

#End Region

#Region "Language, help, about, licence"

    <Fact>
    Public Sub J76_espanhol_troca_os_menus_e_fica_para_o_proximo_inicio()
        Dim principal As New MDIParent1
        ' Loads the stored parameters before the click, so the language items start in their saved
        ' state.
        principal.LerDadosParametros(0)
        Tela.Responde(Sub() principal.Espanhol_ToolStripMenuItem.PerformClick())
        Assert.Equal("&Archivo", principal.Arquivo_ToolStripMenuItem.Text)
        Assert.True(principal.Espanhol_ToolStripMenuItem.Checked)
        ' Persists the Spanish choice. The block after it acts as the next start of the program.
        principal.SalvaConfigurações()
        principal.Dispose()
        Assert.Empty(Tela.Mensagens)

        ' The next start: the culture comes from the system again, the language from Parametros.
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("pt-BR")
        ' A new window built under pt-BR shows "&Arquivo" until LerDadosParametros(0) applies the
        ' stored Spanish; that also switches the help file to the Spanish .chm.
        Dim proximo As New MDIParent1
        Assert.Equal("&Arquivo", proximo.Arquivo_ToolStripMenuItem.Text)
        proximo.LerDadosParametros(0)
        Assert.Equal("&Archivo", proximo.Arquivo_ToolStripMenuItem.Text)
        Assert.True(proximo.Espanhol_ToolStripMenuItem.Checked)
        Assert.EndsWith("Comanda-es.chm", m_Inicial.gsHelpFile)
        proximo.Dispose()
    End Sub

    <Fact>
    Public Sub J76_sem_a_biblioteca_do_idioma_o_download_falha_e_o_idioma_fica()
        Dim dll As String = Path.Combine(PastaPrograma, "en", "Comanda.resources.dll")
        Dim baixado As Boolean
        ' The English library is moved to ".fora" rather than deleted, so the Finally block can
        ' put it back. Choosing English then asks to download it, answered Yes.
        File.Move(dll, dll & ".fora")
        Try
            Dim principal As New MDIParent1
            principal.LerDadosParametros(0)
            ' No network: the download window (frmDownloadFile) closes itself at once, with an error, and
            ' leaves no empty library behind.
            Tela.Responde(Sub() principal.Ingles_ToolStripMenuItem.PerformClick(),
                          Tela.Botao(Windows.Forms.DialogResult.Yes),
                          Sub(f) Assert.IsType(Of frmDownloadFile)(f))
            ' Whether a file reappeared is recorded here and asserted after the Finally block, so
            ' the library is always restored first.
            baixado = File.Exists(dll)
            Assert.True(principal.Portugues_ToolStripMenuItem.Checked)
            Assert.Equal("&Arquivo", principal.Arquivo_ToolStripMenuItem.Text)
            principal.Dispose()
        Finally
            ' Any file the download left is deleted first, since File.Move throws when the
            ' destination exists.
            If File.Exists(dll) Then File.Delete(dll)
            File.Move(dll & ".fora", dll)
        End Try
        Assert.False(baixado)
        Assert.StartsWith("The English language library was not found", Tela.Mensagens.Single)
    End Sub

    <Fact>
    Public Sub J77_ajuda_sem_arquivo_mostra_a_mensagem_do_programa_e_F1_nao_quebra()
        Dim principal As New MDIParent1
        Try
            principal.LerDadosParametros(0)
            Tela.Responde(Sub() principal.Conteudo_ToolStripMenuItem.PerformClick())
            ' The Contents menu shows the "help file not found" message followed by the path it
            ' looked for.
            Assert.Equal(Global.Comanda.My.Resources.Resources.F02_NOTFINDFILEHELP & vbCrLf & m_Inicial.gsHelpFile, Tela.Mensagens.Single)
            Tela.Responde(Sub() principal.Help_ToolStripButton.PerformClick())
            ' The toolbar help button adds a second message of its own.
            Assert.Equal(2, Tela.Mensagens.Count)
            ' F1 goes to the help provider, which hands the file to the system's help viewer (none here).
            Tela.Responde(Sub() GetType(Control).GetMethod("OnHelpRequested", Privado).Invoke(principal, {New HelpEventArgs(Point.Empty)}))
        Finally
            principal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub J78_atualizacao_sem_navegador_vai_ate_o_fim_e_fecha_o_programa()
        Dim janela As MDIParent1 = Inicia()
        ' No browser here: the program hands the address to the help viewer (Mono's message), then exits.
        Tela.Responde(Sub()
                          janela.Atualizacao_ToolStripMenuItem.PerformClick()
                          Application.DoEvents()
                      End Sub, Tela.Botao(Windows.Forms.DialogResult.OK))
        ' The first message is the update confirmation, answered OK. The program then ends, so the
        ' window is either disposed or hidden; the joined messages explain a failure.
        Assert.Equal(Global.Comanda.My.Resources.Resources.F02_CONF_ATUALIZACAO, Tela.Mensagens(0))
        Assert.True(janela.IsDisposed OrElse Not janela.Visible, String.Join(" | ", Tela.Mensagens))
    End Sub

    <Fact>
    Public Sub J79_sobre_mostra_titulo_e_versao()
        Dim principal As New MDIParent1
        Dim titulo As String = Nothing, versao As String = Nothing
        ' The About box is read and closed inside the handler. Its caption must end with the
        ' assembly title and its version label with the assembly version.
        Tela.Responde(Sub() principal.SobreAplicativo_ToolStripMenuItem.PerformClick(),
                      Sub(f)
                          titulo = f.Text
                          versao = Tela.Controle(Of Label)(f, "Version_Label").Text
                          f.Close()
                      End Sub)
        principal.Dispose()
        Assert.EndsWith(Global.Comanda.My.MyProject.Application.Info.Title, titulo)
        Assert.EndsWith(Global.Comanda.My.MyProject.Application.Info.Version.ToString, versao)
    End Sub

    <Fact>
    Public Sub J81_registro_recusa_toda_chave_e_o_titulo_nao_cresce()
        Dim principal As New MDIParent1
        Dim titulos As New List(Of String)
        ' Runs on each registration window: it records the caption, types a key, and uses Depois
        ' to click Ativar and then Cancelar.
        Dim Tenta = Sub(f As Form)
                        titulos.Add(f.Text)
                        Tela.Controle(Of TextBox)(f, "Chave_TextBox").Text = "ABCDE-FGHIJ-KLMNO-PQRST-UVWXY"
                        Depois(f, Sub()
                                      Tela.Controle(Of Button)(f, "Ativar_Button").PerformClick()
                                      Tela.Controle(Of Button)(f, "Cancelar_Button").PerformClick()
                                  End Sub)
                    End Sub
        Tela.Responde(Sub() principal.Registro_ToolStripMenuItem.PerformClick(), Tenta)
        Tela.Responde(Sub() principal.Registro_ToolStripMenuItem.PerformClick(), Tenta)
        principal.Dispose()
        ' Both attempts are rejected. Equal captions show that opening the window twice does not
        ' keep adding text to its title.
        Assert.Equal({"Chave de liberação inválida.", "Chave de liberação inválida."}, Tela.Mensagens)
        Assert.Equal(titulos(0), titulos(1))
        Dim controle As New ActiveLock17
        ' Checked with a new ActiveLock17 instance: the rejected keys left the program
        ' unregistered.
        Assert.False(controle(controle.SoftwareCode))
    End Sub

    <Fact>
    Public Sub J81_demonstracao_conta_os_dias_desde_o_primeiro_inicio()
        ' A machine where the program never ran: the first start records the first-run date.
        Dim reg As New RegistroAplicativo
        reg.SalvaOutrosRegWin("initialdate", "", False)
        ' The first start records today as the first-run date, so no days have been used yet.
        AmbienteTeste.Novo()
        Assert.Equal(Today, Date.Parse(reg.LerOutrosRegWin("initialdate", "", True)))
        Assert.Equal(0, New ActiveLock17().UsedDays)
        ' Seventeen days later (and run yesterday): 3 of the 20 demo days are left.
        reg.SalvaOutrosRegWin("initialdate", Today.AddDays(-17).ToString("yyyy-MM-dd HH:mm:ss"), True)
        ' Last run yesterday keeps the clock consistent (last run not in the future), unlike the
        ' next test. UsedDays then counts 17 from initialdate.
        reg.SalvaOutrosRegWin("lastrundate", Now.AddDays(-1).ToString("yyyy-MM-dd HH:mm:ss"), True)
        Assert.Equal(17, New ActiveLock17().UsedDays)

        Dim aviso As String = Nothing
        Dim permite As Boolean
        ' ConfereLicenciamento shows the warning window. Its label is read and Continuar clicked,
        ' and the call must still allow use. The remaining 3 days appear both in the label and in
        ' gsNumeroRegistro.
        Tela.Responde(Sub() permite = VerificaLicença.ConfereLicenciamento(),
                      Sub(f)
                          aviso = Tela.Controle(Of Label)(f, "AvisoPrazoLabel").Text
                          Tela.Controle(Of Button)(f, "ContinuarButton").PerformClick()
                      End Sub)
        Assert.True(permite)
        Assert.Equal(String.Format(Global.Comanda.My.Resources.Resources.M01_MSG_RESTAMXDIAS, 3), aviso)
        Assert.Equal(String.Format(Global.Comanda.My.Resources.Resources.M01_MSG_DIASRESTANTES, 3), VerificaLicença.gsNumeroRegistro)
    End Sub

    <Fact>
    Public Sub J81_relogio_atrasado_pede_a_senha_de_liberacao()
        Dim reg As New RegistroAplicativo
        reg.SalvaOutrosRegWin("initialdate", Today.ToString("yyyy-MM-dd HH:mm:ss"), True)
        ' A last run three days ahead of now makes the clock look set back, so the program asks
        ' for the release password. The expected password is computed with the same routine and
        ' the master password.
        reg.SalvaOutrosRegWin("lastrundate", Now.AddDays(3).ToString("yyyy-MM-dd HH:mm:ss"), True)
        Dim senha As String = CalculaSenhaAlternativa.SenhaAlternativa(Today, reg.SenhaMestra, 11)
        Dim permite As Boolean
        ' The first dialog, which shows the key to send, is answered OK. The password window then
        ' gets the computed password and closes with OK.
        Tela.Responde(Sub() permite = VerificaLicença.ConfereLicenciamento(),
                      Tela.Botao(Windows.Forms.DialogResult.OK),
                      Sub(f)
                          f.Controls.OfType(Of TextBox).Single.Text = senha
                          f.DialogResult = Windows.Forms.DialogResult.OK
                      End Sub)
        Assert.True(permite)
        ' The first message must hold the key to send, grouped in blocks of five by SeparaChave.
        Assert.Contains(SeparaChave(reg.ChaveEnviar(New ActiveLock17().SoftwareCode, FSerialHD(), FSerialCPU(), PastaDBIguais, 210), 5), Tela.Mensagens(0))
        ' After release, the last run date is no longer ahead of now, and the accepted password is
        ' stored under CtrLib.
        Assert.True(New ActiveLock17().LastRunDate <= Now)
        Assert.Equal(senha, reg.LerOutrosRegWin("CtrLib", "", True))
    End Sub

#End Region

#Region "Outside programs, e-mail, port, status bar"

    <Fact>
    Public Sub J80_calculadora_inicia_o_Calc_da_pasta_do_sistema()
        ApagaLog("Calc.log")
        Dim antes As String = Environment.GetEnvironmentVariable("SystemRoot")
        ' Calculadora starts Calc.EXE from SystemRoot, so pointing that variable at the program
        ' folder launches the stub. The variable belongs to the whole process, hence the restore
        ' in Finally.
        Environment.SetEnvironmentVariable("SystemRoot", PastaPrograma)
        Try
            Calculadora.Show()
        Finally
            Environment.SetEnvironmentVariable("SystemRoot", antes)
        End Try
        Assert.Contains("Calc.EXE iniciado", LinhaDoSubstituto("Calc.log"))
        Assert.Empty(Tela.Mensagens)
    End Sub

    <Fact>
    Public Sub J83_comunicacao_android_inicia_o_programa_do_socket()
        ApagaLog("comanda_socket_v3.log")
        Dim principal As New MDIParent1
        Tela.Responde(Sub() principal.ComunicaçãoAndroid_ToolStripMenuItem.PerformClick())
        principal.Dispose()
        ' The Android menu item starts comanda_socket_v3.exe with no arguments, and nothing is
        ' shown to the user.
        Assert.EndsWith("comanda_socket_v3.exe iniciado; argumentos: []", LinhaDoSubstituto("comanda_socket_v3.log"))
        Assert.Empty(Tela.Mensagens)
    End Sub

    <Fact>
    Public Sub J84_pedidos_no_monitor_copia_os_arquivos_e_inicia_o_monitor()
        ApagaLog("PedidosMonitor.log")
        ' The orders folder is read from the config key "pastapedidos", defaulting to a "Pedidos"
        ' folder under the database folder. The monitor's files must end up there.
        Dim pedidos As String = AppConfigTrab.LerAppConfig("DataBase", "pastapedidos", Oper_Diversas.AddPath(m_Inicial.gsPastaBancoDados, "Pedidos"), , "").Trim
        Dim atual As String = Environment.CurrentDirectory
        ' Started from the program's folder, as README "Start" does: the monitor's files are taken from there.
        Environment.CurrentDirectory = PastaPrograma
        Dim principal As New MDIParent1
        Try
            Tela.Responde(Sub() principal.PedidosNoMonitor_ToolStripMenuItem.PerformClick())
        Finally
            principal.Dispose()
            Environment.CurrentDirectory = atual
        End Try
        ' The monitor is started with the argument 2. The four files below must be present in the
        ' orders folder.
        Assert.EndsWith("PedidosMonitor.exe iniciado; argumentos: [2]", LinhaDoSubstituto("PedidosMonitor.log"))
        For Each arquivo As String In {"Pedidos.mdb", "Pedidos.INI", "Pedidos.wav", "PedidosMonitor.exe"}
            Assert.True(File.Exists(Oper_Diversas.AddPath(pedidos, arquivo)), arquivo)
        Next
        Assert.Empty(Tela.Mensagens)
    End Sub

    <Fact>
    Public Sub J91_pedido_so_no_monitor_fica_no_Pedidos_MDB()
        ' With OndeEnviarPedido set to 1 the order is written to the Pedidos database rather than
        ' printed. The asserts below check the stored row and the "Somente no Monitor:" message.
        LocalNaFila(1, 1)
        PedidoPendente("Galinhada")
        Tela.Responde(Sub() Call New Relatorios().EnviaPedidoProdutos(5, "Mesa 05", 1, "João"))
        Dim cn As Object = Nothing
        ' Opens the orders database through the program's own connection routine and connection
        ' string.
        Assert.True(Global.Comanda.Conexao.AbreConexaoBancoDados(cn, False, m_Inicial.gsStrConexaoPedidos))
        Try
            ' Reads the first value of each of five columns and joins them with "|": product,
            ' account, waiter, place description and quantity 2.
            Assert.Equal("Galinhada|Mesa 05|João|COZINHA|2", String.Join("|", From c In {"produto", "Conta", "Garçom", "Descr_Local", "Quantidade"}
                                                                             Select v = Oper_Dados.GetFirstColumn(cn, "SELECT " & c & " FROM Pedidos", Nothing).ToString))
        Finally
            cn.Close()
        End Try
        ' An order delivered only to the monitor also stops being pending.
        Assert.False(CBool(Valor("SELECT PedidoPendente FROM Comanda")))
        Assert.StartsWith("Somente no Monitor:", Tela.Mensagens.Single)
    End Sub

    <Fact>
    Public Sub J82_pedido_de_licenca_chega_ao_servidor_SMTP_com_os_dados_do_comprador()
        ' Precondition: the mail host name must resolve to a loopback address or to an address of
        ' one of this machine's interfaces.
        Assert.True(Dns.GetHostAddresses("smtp.mail.example").Any(Function(ip) IPAddress.IsLoopback(ip) OrElse
                        NetworkInformation.NetworkInterface.GetAllNetworkInterfaces.Any(Function(n) n.GetIPProperties.UnicastAddresses.Any(Function(u) u.Address.Equals(ip)))),
                    "smtp.mail.example não aponta para esta máquina: README, E-mail")
        ' A GUID in the folder name gives each run its own mailbox, so messages from other runs
        ' are never read.
        Dim pasta As String = Path.Combine(Path.GetTempPath(), "comanda-smtp-" & Guid.NewGuid.ToString("N"))
        ' The script is found by climbing five levels up from the program folder.
        Dim script As String = Path.GetFullPath(Path.Combine(PastaPrograma, "..", "..", "..", "..", "..", "stubs", "smtp", "smtp.py"))
        Using servidor As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", """" & script & """ """ & pasta & """") With {
                                                      .UseShellExecute = False, .RedirectStandardOutput = True})
            Try
                ' ReadLine blocks until the server prints "pronto", so nothing is sent before it
                ' listens.
                Assert.Equal("pronto", servidor.StandardOutput.ReadLine)
                ' The test trusts the stand-in's throw-away certificate, as a trust store would (README, E-mail).
                Dim certificado As New Global.System.Security.Cryptography.X509Certificates.X509Certificate2(Path.Combine(pasta, "smtp.mail.example.crt"))
                ' Accepts only a certificate whose hash equals the one the server wrote into its
                ' folder. ServicePointManager is process-wide, so the callback is cleared in
                ' Finally.
                ServicePointManager.ServerCertificateValidationCallback = Function(s, c, cadeia, erros) c IsNot Nothing AndAlso c.GetCertHashString = certificado.GetCertHashString

                Dim registro As String = Nothing
                Using ativar As New frmAtivarRegistro
                    ' The first handler reads the registration code, then clicks Solicitar, which
                    ' opens the buyer-data window, and Cancelar. The second handler fills the
                    ' buyer fields, with the e-mail typed twice, and clicks Enviar, then Cancelar.
                    Tela.Responde(Sub() ativar.ShowDialog(),
                                  Sub(f)
                                      registro = Tela.Controle(Of TextBox)(f, "Codigo_TextBox").Text
                                      Depois(f, Sub()
                                                    Tela.Controle(Of Button)(f, "Solicitar_Button").PerformClick()
                                                    Tela.Controle(Of Button)(f, "Cancelar_Button").PerformClick()
                                                End Sub)
                                  End Sub,
                                  Sub(f)
                                      Tela.Controle(Of TextBox)(f, "Nome").Text = "Restaurante Sabor Caseiro Ltda"
                                      Tela.Controle(Of TextBox)(f, "CNPJ_CPF").Text = "11.222.333/0001-81"
                                      Tela.Controle(Of TextBox)(f, "Endereço").Text = "Rua das Flores, 10"
                                      Tela.Controle(Of TextBox)(f, "Municipio").Text = "Campinas"
                                      Tela.Controle(Of TextBox)(f, "UF").Text = "SP"
                                      Tela.Controle(Of TextBox)(f, "EMail").Text = "dono@sabor.example"
                                      Tela.Controle(Of TextBox)(f, "EmailConfirma").Text = "dono@sabor.example"
                                      Depois(f, Sub()
                                                    Tela.Controle(Of Button)(f, "EnviarButton").PerformClick()
                                                    Tela.Controle(Of Button)(f, "CancelarButton").PerformClick()
                                                End Sub)
                                  End Sub)
                End Using
                ' The only message shown is the "data sent" text.
                Assert.Equal({Global.Comanda.My.Resources.Resources.F26_MSG_DADOS_ENVIADOS}, Tela.Mensagens)

                Dim caixa As String = Path.Combine(pasta, "mail", "new")
                ' Mail arrives in the Maildir "new" subfolder, waited for up to 30 s. Single then
                ' requires exactly one message.
                Assert.True(Espera(Function() Directory.Exists(caixa) AndAlso Directory.GetFiles(caixa).Length > 0, 30))
                Dim mensagem As String = CorpoDaMensagem(File.ReadAllText(Directory.GetFiles(caixa).Single))
                ' Each field line must appear in the decoded body. The Registro line must match
                ' the code read from the form.
                For Each dado As String In {"Aplicativo: Comanda", "Registro: " & registro, "Nome: Restaurante Sabor Caseiro Ltda",
                                            "CNPJ/CPF: 11.222.333/0001-81", "Endereço: Rua das Flores, 10", "Cidade: Campinas",
                                            "UF: SP", "Email: dono@sabor.example", "Tipo licenciamento: anual"}
                    Assert.Contains(dado, mensagem)
                Next
            Finally
                ServicePointManager.ServerCertificateValidationCallback = Nothing
                servidor.Kill()
                servidor.WaitForExit()
            End Try
        End Using
    End Sub

    ''' <summary>The body of a message file (Maildir), decoded from base64 or quoted-printable.</summary>
    Private Shared Function CorpoDaMensagem(ByVal arquivo As String) As String
        ' CRLF becomes LF first, then the text is split at the first blank line into header and
        ' body. The limit of 2 keeps any later blank lines inside the body. The header is
        ' lowercased so the encoding check ignores case.
        Dim partes() As String = arquivo.Replace(vbCrLf, vbLf).Split({vbLf & vbLf}, 2, StringSplitOptions.None)
        Dim cabecalho As String = partes(0).ToLowerInvariant, corpo As String = partes(1)
        If cabecalho.Contains("content-transfer-encoding: base64") Then
            ' Base64 lines are joined before decoding, and the bytes are read as UTF-8.
            Return Text.Encoding.UTF8.GetString(Convert.FromBase64String(corpo.Replace(vbLf, "")))
        ElseIf cabecalho.Contains("content-transfer-encoding: quoted-printable") Then
            Dim bytes As New List(Of Byte)
            ' Soft line breaks ("=" at line end) are removed first, rejoining wrapped lines. Then
            ' each "=XX" becomes one byte, so "=C3=A7" gives bytes C3 A7, which decode as "ç". An
            ' "=" among the last two characters is kept as is.
            Dim texto As String = corpo.Replace("=" & vbLf, "")
            Dim i As Integer = 0
            Do While i < texto.Length
                If texto(i) = "="c AndAlso i + 2 < texto.Length Then
                    bytes.Add(Convert.ToByte(texto.Substring(i + 1, 2), 16))
                    i += 3
                Else
                    bytes.AddRange(Text.Encoding.UTF8.GetBytes(texto(i)))
                    i += 1
                End If
            Loop
            Return Text.Encoding.UTF8.GetString(bytes.ToArray)
        End If
        ' Any other transfer encoding returns the body as it is.
        Return corpo
    End Function

    <Fact>
    Public Sub J86_porta_mostra_o_IPv4_desta_maquina_e_salva_a_porta()
        Dim f As New frmPortaIP
        f.Show()
        Application.DoEvents()
        Try
            ' The form must show an IPv4 address that is loopback or belongs to one of this
            ' machine's interfaces.
            Dim ip As IPAddress = IPAddress.Parse(f.IP_Computador.Text)
            Assert.Equal(Sockets.AddressFamily.InterNetwork, ip.AddressFamily)
            Assert.True(IPAddress.IsLoopback(ip) OrElse NetworkInformation.NetworkInterface.GetAllNetworkInterfaces.Any(
                            Function(n) n.GetIPProperties.UnicastAddresses.Any(Function(u) u.Address.Equals(ip))))
            f.Porta_TextBox.Text = "7000"
            Tela.Responde(Sub() f.Aceitar_Button.PerformClick())
        Finally
            f.Close()
        End Try
        ' Accepting saves port 7000 under DataBase/porta in the config, which Dispose later
        ' restores.
        Assert.Equal("7000", AppConfigTrab.LerAppConfig("DataBase", "porta", "", True, ""))
        Assert.Empty(Tela.Mensagens)
    End Sub

    <Fact>
    Public Sub J87_barra_de_status_mostra_data_hora_e_teclas()
        Dim janela As MDIParent1 = Inicia()
        Try
            Dim hora As String = janela.ToolStripStatusLabelTime.Text
            Assert.True(Date.TryParse(hora, Nothing))
            ' A time label that changes within 5 s proves the clock is running.
            Assert.True(Espera(Function() janela.ToolStripStatusLabelTime.Text <> hora, 5))
            ' The date label is padded with one space on each side.
            Assert.Equal(" " & Today.ToShortDateString & " ", janela.ToolStripStatusLabelDate.Text)
            ' "ON" carries an extra trailing space so both texts have the same width as "OFF".
            Assert.Equal(If(Global.Comanda.My.MyProject.Computer.Keyboard.CapsLock, " CapsLock ON  ", " CapsLock OFF "), janela.ToolStripStatusLabelCapsLock.Text)
            Assert.Equal(If(Global.Comanda.My.MyProject.Computer.Keyboard.NumLock, " NumLock ON  ", " NumLock OFF "), janela.ToolStripStatusLabelNumLock.Text)
        Finally
            ' Closing the main window asks for confirmation, answered Yes.
            Tela.Responde(Sub()
                              janela.Close()
                              Application.DoEvents()
                          End Sub, Tela.Botao(Windows.Forms.DialogResult.Yes))
        End Try
    End Sub

#End Region

End Class
