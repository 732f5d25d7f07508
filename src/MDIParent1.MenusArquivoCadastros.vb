' Handlers and helpers for the MDI main window's menus and toolbar. At startup, LerDadosParametros
' and LerDadosContribuinte read row Id 1 of the Parametros and Contribuinte tables into the shared
' m_Inicial globals, which set the language and the window title. Login and PermissaoMenu fill the
' session fields of m_Inicial (user, role, level) and enable or disable menu items from them. The
' menu handlers read that same gidNivel, where a lower number allows more: 0 is required for the
' administrator-only screens, below 2 for most management screens, and below 3 for units of
' measure.
Imports System.Data.OleDb

Partial Public Class MDIParent1
    Inherits Form

    ''' <summary>
    ''' Asks the user whether to close the open MDI children and returns True when the current
    ''' action must be cancelled. The loop body runs at most once, since both branches exit, so the
    ''' prompt appears once no matter how many children are open. With no children the body never
    ''' runs and the result stays False, so the caller proceeds without a prompt. On Yes, every
    ''' child is closed and the result is False.
    ''' </summary>
    Private Function CancelExistOpenForm(Optional ByVal ButtonDefault As MessageBoxDefaultButton = System.Windows.Forms.MessageBoxDefaultButton.Button1, Optional ByVal origem As Integer = 3) As Boolean
        ' Verifica se existe sub-formularios abertos do formulario principal
        ' origem ---> 1 se for logoff
        '            2 se for sair do aplicativo
        On Error Resume Next

        Dim ff As Form, fff As Form
        CancelExistOpenForm = False
        Dim MensLoc As String = String.Empty

        ' Any open child is enough to trigger the question. Only origem 1 selects the logoff
        ' wording; every other value gets the generic wording.
        For Each ff In Me.MdiChildren

            If origem = 1 Then
                MensLoc = My.Resources.F02_EXISTEFORMABERTO_2
            Else
                MensLoc = My.Resources.F02_EXISTEFORMABERTO_1
            End If

            Dim TituloMsg As String = My.Resources.F02_TIT_EXISTEFORMABERTO

            If MessageBox.Show(MensLoc, TituloMsg, MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question, ButtonDefault) = DialogResult.Yes Then

                For Each fff In Me.MdiChildren
                    fff.Close()
                Next

                Exit For
            Else
                CancelExistOpenForm = True
                Exit For
            End If

        Next

    End Function

    ''' <summary>
    ''' Loads the application parameters from row Id 1 into m_Inicial. When origem is 0 it also
    ''' upgrades the database schema first and then applies the stored language to the menus and
    ''' resources. Because of On Error Resume Next, a failed query or a missing row leaves the
    ''' previous global values in place without any message.
    ''' </summary>
    Public Sub LerDadosParametros(ByVal origem As Integer)

        On Error Resume Next

        Dim ocn As OleDbConnection = Nothing
        Dim odr As OleDbDataReader
        Dim Sql As String

        If Conexao.AbreConexaoBancoDados(ocn, True, Nothing) Then

            ' The schema adjustment runs before the SELECT, so the columns being read are present
            ' when a database from an older layout is opened.
            If origem = 0 Then
                AjustaVersaoBancoDados.AjustaVersao(ocn)
            End If

            Sql = "SELECT LiberarWidthForm, PrintModoVB6, Idioma" &
                  " FROM Parametros WHERE Id = 1"

            odr = Oper_Dados.GetDataReader(ocn, Sql)

            If odr.Read Then
                m_Inicial.gbLiberarWidthForm = CBool(odr("LiberarWidthForm"))
                m_Inicial.gbPrintModovb6 = CBool(odr("PrintModoVB6"))
                m_Inicial.gs_language = odr("Idioma").ToString.Trim
            End If

            odr.Close()
            ocn.Close()

            ' The language is applied only after the connection is closed, and only on the startup
            ' path; other origem values just refresh the flags.
            If origem = 0 Then
                AjustaMenuIdioma(m_Inicial.gs_language)
                TrocaIdioma(m_Inicial.gs_language)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads the company name and trade name from row Id 1 of Contribuinte. It then rewrites the
    ''' window title, so it must run after any change to gsNomeEmpresa for the title to show it.
    ''' </summary>
    Public Sub LerDadosContribuinte()

        On Error Resume Next

        Dim ocn As OleDbConnection = Nothing
        Dim odr As OleDbDataReader
        Dim sSql As String

        If Conexao.AbreConexaoBancoDados(ocn, True, Nothing) Then

            sSql = "SELECT Nome, Fantasia FROM Contribuinte WHERE Id = 1"

            odr = Oper_Dados.GetDataReader(ocn, sSql)

            If odr.Read Then
                m_Inicial.gsNomeEmpresa = odr("Nome").ToString
                m_Inicial.gsNomeFantasia = odr("Fantasia").ToString
            End If

            odr.Close()
            ocn.Close()

            ShowMeTextMdiParent()

        End If

    End Sub

    ''' <summary>
    ''' The title is the resource text, trimmed, then "    ***    ", then the company name; an empty
    ''' name leaves the title ending with the separator.
    ''' </summary>
    Private Sub ShowMeTextMdiParent()
        Me.Text = My.Resources.F50_TIT_APLICATIVO_COMANDA.Trim & "    ***    " & m_Inicial.gsNomeEmpresa
    End Sub

    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    ''' <summary>
    ''' Turns a menu image into a form icon. GetHicon creates an unmanaged icon handle. The clone is
    ''' taken before that handle is destroyed, so the returned Icon does not rest on a handle that
    ''' is freed on the next line.
    ''' </summary>
    Private Function IconeDoBitmap(ByVal b As Bitmap) As System.Drawing.Icon
        Dim hIcon As IntPtr = b.GetHicon
        Dim ic As System.Drawing.Icon = CType(System.Drawing.Icon.FromHandle(hIcon).Clone, System.Drawing.Icon)
        ' Mono has no user32: there the handle is not a Windows icon and is left to the runtime.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
        Return ic
    End Function

    ''' <summary>
    ''' Runs the login dialog and then configures the session. origem is passed both to the dialog
    ''' and to PermissaoMenu. On success, the user's ids, login, level, waiter id and bar
    ''' preferences are copied into m_Inicial. On failure, valRet chooses between disabling the
    ''' permission-controlled menus (-1) and clicking Sair, which closes the main window.
    ''' </summary>
    Private Sub Login(ByVal origem As Integer)

        Dim bAdm As Boolean

        Dim BarraFerramenta As Boolean = True
        Dim BarraStatus As Boolean = True

        Dim Confere As Login
        Dim valRet As Integer = 0

        Confere = New Login
        Confere.Origem = origem

        If Confere.Confere(valRet) Then
            m_Inicial.gidUsuario = Confere.Id_Usuario
            m_Inicial.gidPapel = Confere.Id_Papel
            m_Inicial.gidNivel = Confere.Id_Nivel
            m_Inicial.gsLoginUser = Confere.ac
            m_Inicial.gsNomeUsuario = Confere.Usuario
            BarraFerramenta = Confere.BarraFerramentas()
            BarraStatus = Confere.BarraStatus()
            m_Inicial.gidGarcom = Confere.Id_Garcom
            TrocaUsuario_ToolStripMenuItem.Text = "Logoff " & m_Inicial.gsLoginUser

            ' Permissions are applied before the level checks further down. Those checks AND with
            ' the current Enabled state, so they can only narrow what PermissaoMenu left enabled.
            PermissaoMenu(origem)

        Else
            If valRet = 0 Then
                Sair_ToolStripMenuItem.PerformClick()
            End If

            If valRet = -1 Then
                DesativaMenusPermissoes(False)
            Else
                Sair_ToolStripMenuItem.PerformClick()
            End If

            Exit Sub
        End If

        Confere = Nothing

        ToolBar_ToolStripMenuItem.Checked = BarraFerramenta
        StatusBar_ToolStripMenuItem.Checked = BarraStatus
        ' The bars follow the user's saved choice, as the Ferramentas menu items do.
        ToolStrip.Visible = BarraFerramenta
        StatusStrip.Visible = BarraStatus

        ' The status strip is configured only while it is visible; when it is hidden, the timer is
        ' stopped instead.
        If StatusStrip.Visible Then
            ConfiguraStatusStrip()
        Else
            Timer1.Enabled = False
        End If

        ' Only level 0 sees the connection-data item and its separator. For example, gidNivel 1
        ' hides them but still leaves Administração enabled, because 1 < 2.
        bAdm = (m_Inicial.gidNivel = 0)

        DadosConexao_ToolStripMenuItem.Visible = bAdm
        ToolStripSeparator15.Visible = bAdm

        Administração_ToolStripMenuItem.Enabled = m_Inicial.gidNivel < 2 AndAlso Administração_ToolStripMenuItem.Enabled
        RetiradaDeCaixa_ToolStripMenuItem.Enabled = m_Inicial.gidNivel < 2 AndAlso RetiradaDeCaixa_ToolStripMenuItem.Enabled

        ' The comanda menu item and both comanda toolbar buttons are disabled here at every level;
        ' this method never enables them.
        Comanda_ToolStripMenuItem.Enabled = False
        ComandaContas_ToolStripButton.Enabled = False
        ComandaGarcom_ToolStripButton.Enabled = False
        InterfaceAndroid_ToolStripMenuItem.Enabled = False

    End Sub

    ''' <summary>
    ''' Applies the menu permissions of the current role. For levels above 0, the Permissao_Menu
    ''' rows for gidPapel are read and handed to PermissaoAcesso together with the main menu and the
    ''' toolbar. At level 0 no query runs and odr stays Nothing, so PermissaoAcesso is called only
    ''' when origem is 1, and then with no reader.
    ''' </summary>
    Private Sub PermissaoMenu(ByVal origem As Integer)

        '  origem = 0 ----> ao entrar
        '           1 ----> faz logoff

        Dim Erro As Boolean = False
        Dim ocn As OleDbConnection
        Dim odr As OleDbDataReader
        Dim Sql As String

        Try
            ocn = Nothing : odr = Nothing

            If m_Inicial.gidNivel > 0 Then

                ' A connection failure is turned into an exception, so the user sees the resource
                ' message in the Catch block with the method name as the caption.
                If Conexao.AbreConexaoBancoDados(ocn, True, Nothing) Then

                    Sql = "SELECT Id_Objeto, Menu FROM Permissao_Menu WHERE Id_Papel = @Id_Papel"

                    odr = Oper_Dados.GetDataReader(ocn, Sql, New Object() {"@Id_Papel", m_Inicial.gidPapel})
                Else
                    Throw New Exception(My.Resources.F02_NAOABRIUBANCODADOS)
                End If

            End If

            If Not odr Is Nothing OrElse (odr Is Nothing AndAlso origem = 1) Then

                Dim oPemissao As PermissaoAcesso = New PermissaoAcesso

                oPemissao.MenuStrip = Me.MenuStrip
                oPemissao.ToolStrip = Me.ToolStrip
                oPemissao.DataReader = odr

                oPemissao.PermissaoMenu()

            End If

            ' The connection is closed only when a reader was opened, because ocn is assigned only
            ' on that path.
            If odr IsNot Nothing Then
                odr.Close()
                ocn.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "MDIParent1.PermissaoMenu")

            ' Ocorreu um problema, sair do aplicativo
            If Erro Then
                Sair_ToolStripMenuItem.PerformClick()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Sets the enabled state of the permission-controlled menu items and toolbar buttons to bVal.
    ''' The backup and repair items are always set to True, so after a failed login with valRet -1
    ''' the user can still copy or repair the database.
    ''' </summary>
    Private Sub DesativaMenusPermissoes(ByVal bVal As Boolean)
        Try
            Contribuinte_ToolStripMenuItem.Enabled = bVal
            RetiradaDeCaixa_ToolStripMenuItem.Enabled = bVal
            SuprimentoDeCaixa_ToolStripMenuItem.Enabled = bVal
            CopiaDeSegurança_ToolStripMenuItem.Enabled = True
            ReparaBancoDeDados_ToolStripMenuItem.Enabled = True
            TrocaUsuario_ToolStripMenuItem.Enabled = bVal
            AlteraSenha_ToolStripMenuItem.Enabled = bVal
            Configuracoes_ToolStripMenuItem.Enabled = bVal
            AgendamentoBackup_ToolStripMenuItem.Enabled = bVal
            AuditoriaToolStripMenuItem.Enabled = bVal
            Processamentos_ToolStripMenuItem.Enabled = bVal
            ItensDeCaixa_ToolStripMenuItem.Enabled = bVal
            UnidadeMedidas_ToolStripMenuItem.Enabled = bVal
            Computadores_ToolStripMenuItem.Enabled = bVal
            CadastroUsuarios_ToolStripMenuItem.Enabled = bVal
            CadastroPapeis_ToolStripMenuItem.Enabled = bVal
            PermissoesMenu_ToolStripMenuItem.Enabled = bVal
            PermissoesAtividades_ToolStripMenuItem.Enabled = bVal
            Cadastros_ToolStripMenuItem.Enabled = bVal
            Comanda_ToolStripMenuItem.Enabled = bVal
            Relatorios_ToolStripMenuItem.Enabled = bVal
            Estoque_ToolStripMenuItem.Enabled = bVal
            ContaCorrente_ToolStripMenuItem.Enabled = bVal
            Contas_ToolStripButton.Enabled = bVal
            Produtos_ToolStripButton.Enabled = bVal
            Garcons_ToolStripButton.Enabled = bVal
            ComandaContas_ToolStripButton.Enabled = bVal
            ComandaGarcom_ToolStripButton.Enabled = bVal
            Print1_ToolStripButton.Enabled = bVal
            Print2_ToolStripButton.Enabled = bVal

        Catch ex As Exception

            MessageBox.Show(ex.Message, "MDIParent1.DesativaMenusPermissões")

        End Try
    End Sub

    ''' <summary>
    ''' Enables the comanda menus and buttons only when the licence has not expired and
    ''' bValInformado is False. For example, gbLicencaVencida False with the default argument gives
    ''' True; either flag set to True gives False.
    ''' </summary>
    Private Sub DesativaMenuComanda(Optional ByVal bValInformado As Boolean = False)

        Dim bVal As Boolean = If(m_Inicial.gbLicencaVencida OrElse bValInformado, False, True)

        Comanda_ToolStripMenuItem.Enabled = bVal
        ComandaContas_ToolStripMenuItem.Enabled = bVal
        ComandaGarcomContas_ToolStripMenuItem.Enabled = bVal
        SelecaoGarcomFoto_ToolStripMenuItem.Enabled = bVal
        ComandaClienteCC_ToolStripMenuItem.Enabled = bVal
        QuadroClientesEntregaEmDomicilio_ToolStripMenuItem.Enabled = bVal
        TransfereItem_ToolStripMenuItem.Enabled = bVal
        TransfereConta_ToolStripMenuItem.Enabled = bVal

        ComandaContas_ToolStripButton.Enabled = bVal
        ComandaGarcom_ToolStripButton.Enabled = bVal

    End Sub

    ''' <summary>
    ''' Contribuinte and the other frmX.Show handlers use the VB default form instance, so repeated
    ''' clicks show the same window rather than opening new ones.
    ''' </summary>
    Private Sub Contribuinte_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Contribuinte_ToolStripMenuItem.Click

        frmDadosContribuinte.MdiParent = Me
        frmDadosContribuinte.Show()

    End Sub

    ''' <summary>
    ''' Withdrawal and supply share frmRetiradaCaixa; OpcaoRetirada is set before Show to pick the
    ''' mode. Only withdrawal repeats the level check in the handler.
    ''' </summary>
    Private Sub RetiradaDeCaixaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RetiradaDeCaixa_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then
            frmRetiradaCaixa.MdiParent = Me
            frmRetiradaCaixa.OpcaoRetirada = True
            frmRetiradaCaixa.Show()
        End If
    End Sub

    Private Sub SuprimentoDeCaixaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuprimentoDeCaixa_ToolStripMenuItem.Click
        frmRetiradaCaixa.MdiParent = Me
        frmRetiradaCaixa.OpcaoRetirada = False
        frmRetiradaCaixa.Show()
    End Sub

    Private Sub Configurações_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Configuracoes_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then

            frmConfiguracoes.MdiParent = Me
            frmConfiguracoes.Show()

        End If
    End Sub

    Private Sub AgendamentoDeBackupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgendamentoBackup_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then
            frmAgendaBackup.MdiParent = Me
            frmAgendaBackup.Show()
        End If
    End Sub

    Private Sub ItensDeCaixaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItensDeCaixa_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then
            frmCadastroItensCaixa.MdiParent = Me
            frmCadastroItensCaixa.Show()
        End If
    End Sub

    Private Sub CadastroUsuarios_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroUsuarios_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then
            frmCadastroUsuarios.MdiParent = Me
            frmCadastroUsuarios.Show()
        End If
    End Sub

    Private Sub CadastroFuncoes_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroPapeis_ToolStripMenuItem.Click
        If m_Inicial.gidNivel = 0 Then
            frmCadastroPapeis.MdiParent = Me
            frmCadastroPapeis.Show()
        End If
    End Sub

    ''' <summary>
    ''' The permission editor gets the live MenuStrip, so the items it edits are the ones this
    ''' window actually shows.
    ''' </summary>
    Private Sub Permissoes_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PermissoesMenu_ToolStripMenuItem.Click
        If m_Inicial.gidNivel = 0 Then
            frmPermissaoMenu.MdiParent = Me
            frmPermissaoMenu.MenuStrip = Me.MenuStrip
            frmPermissaoMenu.Show()
        End If
    End Sub

    Private Sub PermissoesAtividades_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PermissoesAtividades_ToolStripMenuItem.Click
        If m_Inicial.gidNivel = 0 Then
            frmPermissaoAtividade.MdiParent = Me
            frmPermissaoAtividade.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens a new generic grid editor on Unidade_Medidas each time. With campo "Id_Un", the format
    ''' yields "SELECT Id_Un, Id_Un As pkAux, Unidade, Descricao FROM Unidade_Medidas ORDER BY
    ''' Id_Un". The key column is thus returned twice, and its copy is passed as the auxiliary key.
    ''' </summary>
    Private Sub UnidadeMedidasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnidadeMedidas_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 3 Then
            Dim tabela As String = "Unidade_Medidas"
            Dim campo As String = "Id_Un"

            Dim oForm As frmTabelaGrade = New frmTabelaGrade()

            oForm.Tabela = tabela
            oForm.StrSql = String.Format("SELECT {0}, {0} As {1}, Unidade, Descricao" &
                                              " FROM Unidade_Medidas ORDER BY {0}", campo, "pkAux")

            oForm.oChavePrimaria = New Object() {campo}
            oForm.oChavePrimariaAuxiliar = New Object() {"pkAux"}

            oForm.MdiParent = Me
            oForm.Text = My.Resources.F02_MANUT_TABUNIDMEDIDAS

            oForm.ChaveAjuda = My.Resources.HLP_Tabela_de_Unidades

            oForm.LarguraFormulario = 585
            oForm.AlturaFormulario = 300

            ' The sender must be the ToolStripMenuItem and its image a Bitmap; invoking this
            ' handler from any other source would fail the cast.
            Dim bmDIsplay As Bitmap = CType(CType(sender, ToolStripMenuItem).Image, Bitmap)

            oForm.Icon = IconeDoBitmap(bmDIsplay)

            oForm.Tag = 1045

            oForm.Show()
        End If

    End Sub

    ''' <summary>
    ''' Same grid editor as for units, but on Computadores with a single key column Id, no auxiliary
    ''' key, and a stricter level check (&lt; 2 instead of &lt; 3).
    ''' </summary>
    Private Sub Computadores_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Computadores_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then
            Dim tabela As String = "Computadores"
            Dim campo As String = "Id"

            Dim oForm As frmTabelaGrade = New frmTabelaGrade()

            oForm.Tabela = tabela
            oForm.StrSql = String.Format("SELECT Id, Descricao FROM Computadores ORDER BY Id")

            oForm.oChavePrimaria = New Object() {campo}

            oForm.MdiParent = Me
            oForm.Text = My.Resources.F02_MANUT_TABCOMPUTADORES

            oForm.ChaveAjuda = My.Resources.HLP_Tabela_de_Computadores

            oForm.LarguraFormulario = 585
            oForm.AlturaFormulario = 300

            oForm.Tag = 1050

            Dim bmDIsplay As Bitmap = CType(CType(sender, ToolStripMenuItem).Image, Bitmap)

            oForm.Icon = IconeDoBitmap(bmDIsplay)

            oForm.Show()
        End If
    End Sub

    Private Sub DadosConexao_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DadosConexao_ToolStripMenuItem.Click
        If m_Inicial.gidNivel = 0 Then
            frmBancoDados.MdiParent = Me
            frmBancoDados.Show()
        End If
    End Sub

    ''' <summary>
    ''' This and the following audit handlers build an icon from the clicked item's image and pass
    ''' it to the matching ConsultaAuditoria query, which receives no other argument.
    ''' </summary>
    Private Sub TabelaComandasEncerradas_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabelaComandasEncerradas_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then

            Dim b As Bitmap = CType(CType(sender, ToolStripMenuItem).Image, Bitmap)
            Dim ic As System.Drawing.Icon = IconeDoBitmap(b)

            ConsultaAuditoria.ConsultaComandasFechadas(ic)

        End If
    End Sub

    Private Sub TabelaComandasAbertas_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabelaComandasAbertas_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then

            Dim b As Bitmap = CType(CType(sender, ToolStripMenuItem).Image, Bitmap)
            Dim ic As System.Drawing.Icon = IconeDoBitmap(b)

            ConsultaAuditoria.ConsultaComandasAbertas(ic)

        End If
    End Sub

    Private Sub TabelaFaturamento_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabelaFaturamento_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then

            Dim b As Bitmap = CType(CType(sender, ToolStripMenuItem).Image, Bitmap)
            Dim ic As System.Drawing.Icon = IconeDoBitmap(b)

            ConsultaAuditoria.ConsultaTabelaFaturamento(ic)

        End If
    End Sub

    Private Sub TabelaAcumuladoCaixa_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabelaAcumuladoCaixa_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then

            Dim b As Bitmap = CType(CType(sender, ToolStripMenuItem).Image, Bitmap)
            Dim ic As System.Drawing.Icon = IconeDoBitmap(b)

            ConsultaAuditoria.ConsultaAcumuladoCaixa(ic)

        End If
    End Sub

    Private Sub TabelaTaxaDeServico_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabelaTaxaDeServico_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then

            Dim b As Bitmap = CType(CType(sender, ToolStripMenuItem).Image, Bitmap)
            Dim ic As System.Drawing.Icon = IconeDoBitmap(b)

            ConsultaAuditoria.ConsultaTaxaServico(ic)

        End If
    End Sub

    Private Sub TotaisContasEncerradasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TotaisContasEncerradasToolStripMenuItem.Click

        If m_Inicial.gidNivel < 2 Then

            Dim b As Bitmap = CType(CType(sender, ToolStripMenuItem).Image, Bitmap)
            Dim ic As System.Drawing.Icon = IconeDoBitmap(b)

            ConsultaAuditoria.ConsultaTotaisContasFechadas(ic)

        End If

    End Sub

    Private Sub ZerarTaxaServicoConta_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZerarTaxaServicoConta_ToolStripMenuItem.Click

        If m_Inicial.gidNivel < 2 Then

            Dim Sql As String
            Dim sConta As String = String.Empty
            Dim sMsg As String

            sMsg = My.Resources.F43_MSG_INFOR_CODIGO_CONTA

            sConta = InputBox(sMsg, My.Resources.F50_TIT_ZERAR_TAXA_SERVICO, sConta)
            sConta = sConta.Trim

            If sConta.Length > 0 Then

                If IsNumeric(sConta) Then

                    sMsg = String.Format(My.Resources.F50_CONF_ZERAM_TAXA_SERVICO, sConta)

                    If MessageBox.Show(sMsg, My.Resources.F50_TIT_MSG_ZERAR_TX_SERVICO, _
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                       MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                        Dim ocn As OleDbConnection = Nothing

                        If Conexao.AbreConexaoBancoDados(ocn, True, Nothing) Then
                            Sql = "UPDATE Comanda SET TaxaServico = 0 WHERE Id_Conta = @Id_Conta"

                            Oper_Dados.ExecutaSQL(ocn, Sql, New Object() {"@Id_Conta", sConta})

                            ' The success message is shown whether or not any row matched the
                            ' account.
                            sMsg = String.Format(My.Resources.F50_AVISO_TAXA_ZERADA, sConta)

                            MessageBox.Show(sMsg, My.Resources.F50_TIT_MSG_ZERAR_TX_SERVICO, MessageBoxButtons.OK)

                            ocn.Close()
                        End If
                    End If
                Else
                    MsgBox(My.Resources.F50_AVISO_CONTA_NAO_NUMERICO)
                End If
            End If
        End If

    End Sub

    Private Sub LimparLancamentosDeContasCorrente_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LimparLancamentosDeContasCorrente_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then
            frmLimpaLancCCorrente.MdiParent = Me
            frmLimpaLancCCorrente.Show()
        End If
    End Sub

    ''' <summary>
    ''' The migration form is shown modally with ShowDialog and is not made an MDI child.
    ''' </summary>
    Private Sub MigracaoDeVersao_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MigracaoDeVersao_ToolStripMenuItem.Click

        If m_Inicial.gidNivel = 0 Then
            frmMigraVersao.ShowDialog()
        Else
            MessageBox.Show("Somente administrador pode processar migração de dados.", "Administrador")
        End If

    End Sub

    Private Sub UtililáriosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Utililarios_ToolStripMenuItem.Click
        If m_Inicial.gidNivel = 0 Then

            frmUtilitarios.MdiParent = Me
            frmUtilitarios.Show()

        Else
            MessageBox.Show(My.Resources.F48_MSG_SOMENTE_ADM_PRINC_PODE_PROCESSAR, "Administrador")
        End If

    End Sub

    ''' <summary>
    ''' A new backup form is created on each click and disposed after the modal dialog returns. It
    ''' receives the query that identifies the database and the database name read from the
    ''' configuration, with DB_Comanda.MDB as the default.
    ''' </summary>
    Private Sub CopiaDeSegurança_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiaDeSegurança_ToolStripMenuItem.Click

        Dim oFormBackup As frmBackup = New frmBackup()
        oFormBackup.StringSqlIdentBanco = "SELECT NomeBanco FROM Parametros WHERE Id = 1"
        oFormBackup.IdentificaçãoBancoDados = AppConfigTrab.LerAppConfig("DataBase", "bancodados", "DB_Comanda.MDB", True, "")
        oFormBackup.ShowDialog(Me)
        oFormBackup.Dispose()

    End Sub

    Private Sub ReparaBancoDeDados_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReparaBancoDeDados_ToolStripMenuItem.Click
        If m_Inicial.gidNivel < 2 Then
            ReparaBancoAccess()
        Else
            MessageBox.Show(My.Resources.F02_MSG_PERMISSAOREPARADB, My.Resources.F02_TIT_PERMISAOREPARADB, MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Reads the database file name and its encrypted password from the configuration and decrypts
    ''' the password. A blank result, or one of the two listed words, is replaced by the configured
    ''' default. After the user confirms, DBRepair repairs the file in gsPastaBancoDados, and any
    ''' exception is shown in a message box.
    ''' </summary>
    Private Sub ReparaBancoAccess()

        Try

            Dim cBanco As String = AppConfigTrab.LerAppConfig("DataBase", "bancodados", "DB_Comanda.MDB", True, "")
            Dim sFile As String
            Dim senhaBanco As String = AppConfigTrab.LerAppConfig("DataBase", "senha", "DATABASE_PASSWORD_PLACEHOLDER", True, "")
            Dim objEncrypt As Encryptação = New Encryptação
            senhaBanco = objEncrypt.DesEncrypta(senhaBanco, "ENCRYPTION_KEY_PLACEHOLDER")

            ' The value is trimmed and lowercased before the comparison, so the match ignores case
            ' and surrounding spaces.
            senhaBanco = senhaBanco.Trim.ToLower

            If senhaBanco.Equals("admin") OrElse _
               senhaBanco.Equals("access") OrElse senhaBanco.Length = 0 Then

                senhaBanco = "DATABASE_PASSWORD_PLACEHOLDER"

            End If

            ' The status bar message is set before the confirmation dialog, so it stays visible
            ' even if the user cancels.
            m_Inicial.MensStatusBar(My.Resources.F02_MSG_REPARADBSTBAR)

            sFile = My.Resources.F02_MSG_CONFREPARADB & Space(1) & cBanco & "."

            If MessageBox.Show(sFile, My.Resources.F02_TIT_CONF_REPARA_DB, _
                               MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Dim r As DBRepair

                r = New DBRepair()
                r.PastaBancoDados = m_Inicial.gsPastaBancoDados

                r.Repair(cBanco, senhaBanco)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Logoff is abandoned if the user declines to close the open children. Otherwise the settings
    ''' are saved and the session is given role 4 and level 5 before the login dialog opens. Level 5
    ''' fails every level check in these handlers until Login replaces it.
    ''' </summary>
    Private Sub LogOff_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TrocaUsuario_ToolStripMenuItem.Click
        If CancelExistOpenForm(MessageBoxDefaultButton.Button2, 1) Then
            Exit Sub
        End If

        SalvaConfigurações()

        m_Inicial.gidPapel = 4
        m_Inicial.gidNivel = 5

        Me.Login(1)

    End Sub

    ''' <summary>
    ''' Passes the logged-in user's id, login and name, so the password form changes the current
    ''' session's user.
    ''' </summary>
    Private Sub AlteraSenhaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlteraSenha_ToolStripMenuItem.Click
        frmAlteraSenha.MdiParent = Me
        frmAlteraSenha.IdUsuario = m_Inicial.gidUsuario
        frmAlteraSenha.LoginUsuario = m_Inicial.gsLoginUser
        frmAlteraSenha.NomeUsuario = m_Inicial.gsNomeUsuario
        frmAlteraSenha.Show()
    End Sub

    ''' <summary>
    ''' Closing the main window is also what Login relies on when it clicks this item to end the
    ''' application after a failed login.
    ''' </summary>
    Private Sub Sair_ToolsStripMenuItem_Click(sender As Object, e As EventArgs) Handles Sair_ToolStripMenuItem.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Allows up to four product editors. A minimized instance is restored and nothing new is
    ''' opened. Each new window is offset from the first open instance in Application.OpenForms by
    ''' 40 px down and 50 px right per existing instance. For example, with three open and the first
    ''' at Top 100, Left 20, iCont is 3 and the new window goes to Top 220, Left 170.
    ''' </summary>
    Private Sub CadastroProdutos_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroProdutos_ToolStripMenuItem.Click

        Dim FormVal As frmCadastroProdutos

        Dim iBase As Integer = 0
        Dim iBaseLeft As Integer = 0
        Dim iCont As Integer = 0

        For Each F As frmCadastroProdutos In Application.OpenForms.OfType(Of frmCadastroProdutos)()

            '=== Se achar um form ABERTO com este nome, traga-o para cima.
            If F.WindowState = FormWindowState.Minimized Then

                '=== Se o form está ABERTO mas minimizado, restore o estado do windows
                '    para NORMAL.

                F.WindowState = FormWindowState.Normal
                F.Show()

                '=== Não tem mais nada pra fazer aqui.
                Exit Sub
            End If

            '=== Se achou alguma instância desse form aberta, conte-as.
            iCont = iCont + 1

            ' The first instance found sets the base position. If its Top is 0, iBase stays 0 and
            ' no offset is applied below.
            If iCont = 1 Then
                iBase = F.Top
                iBaseLeft = F.Left
            End If

            '=== Já são quatro. Não faça nada aqui.
            If iCont >= 4 Then
                Exit Sub
            End If

        Next

        '=== Se existe menos que 4 instâncias do formulário ABERTO, abra uma nova
        '    no deslocamento apropriado.
        FormVal = New frmCadastroProdutos()
        FormVal.MdiParent = Me
        FormVal.Show()

        ' The position is set after Show, because an MDI child's placement is otherwise decided
        ' when it is shown.
        If iBase > 0 Then
            FormVal.Top = iBase + (iCont * 40)
            FormVal.Left = iBaseLeft + (iCont * 50)
        End If

    End Sub

    ''' <summary>
    ''' This and the following registry handlers reuse the default form instance and set WindowState
    ''' to Normal, so a minimized window comes back restored.
    ''' </summary>
    Private Sub CadastroContas_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroContas_ToolStripMenuItem.Click
        With frmCadastroContas
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
        End With
    End Sub

    Private Sub CadastroGarcons_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroGarcons_ToolStripMenuItem.Click
        With frmCadastroGarcons
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
        End With
    End Sub

    Private Sub CadastroGrupos_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroGrupos_ToolStripMenuItem.Click
        With frmCadastroGrupos
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
        End With
    End Sub

    Private Sub CadastroLocais_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroLocais_ToolStripMenuItem.Click
        With frmCadastroLocais
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
        End With
    End Sub

    Private Sub CadastroObsPedidos_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroObsPedidos_ToolStripMenuItem.Click
        With frmCadastroObs
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
        End With
    End Sub

End Class
