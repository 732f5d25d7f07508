' Keeps the main window's status strip current, loads the image lists and sets the F1 help topic
' for the menus. ConfiguraStatusStrip lays out the progress bar and the status, date, time,
' CapsLock and NumLock labels, then starts Timer1. Each Timer1 tick refreshes those labels, and
' once a minute it runs the backup schedule check. CarregaImageList reads the account image
' settings from the Parametros row with Id 1 and passes them to the CargaImagem loaders. Every
' menu MouseHover handler maps the hovered item's Name to a help keyword and routes it through
' ConfigHelpProvider, which stores it on the form's HelpProvider1.
Imports System.Data.OleDb
Imports System.Environment
Imports System.Drawing.Printing

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    Private Sub ConfiguraStatusStrip()
        Dim Conta As Integer = 0

        ' Any exception is swallowed with no message, so a failure partway through leaves the
        ' later labels unset and Timer1 never started, and nothing else would refresh the strip.
        Try
            ' Inicializa Progressbar
            Me.ToolStripProgressBar1.Visible = False
            Me.ToolStripProgressBar1.Minimum = 0
            Me.ToolStripProgressBar1.Maximum = 100
            Me.ToolStripProgressBar1.Value = 0
            Me.ToolStripProgressBar1.AutoSize = False
            Me.ToolStripProgressBar1.Style = ProgressBarStyle.Continuous
            Me.ToolStripProgressBar1.ForeColor = System.Drawing.Color.Green
            ' With AutoSize off and a width of 0, the bar takes no room on the strip, and setting
            ' Visible to True alone still shows nothing until it gets a width.
            Me.ToolStripProgressBar1.Width = 0

            ' Inicializa Status Logged
            Me.ToolStripStatusLabel.BorderStyle = Border3DStyle.Flat
            Me.ToolStripStatusLabel.BorderSides = ToolStripStatusLabelBorderSides.None
            Me.ToolStripStatusLabel.AutoSize = False
            Me.ToolStripStatusLabel.TextAlign = ContentAlignment.MiddleLeft
            Me.ToolStripStatusLabel.Text = ""
            ' AutoSize is off, so the label keeps this fixed width: the form's width at the time
            ' of the call minus kSubtraeWidthMeStatusLabel. It does not follow later resizes made
            ' here.
            Me.ToolStripStatusLabel.Width = Me.Width - kSubtraeWidthMeStatusLabel

            ' Inicializa Data
            Me.ToolStripStatusLabelDate.BorderStyle = Border3DStyle.Flat
            Me.ToolStripStatusLabelDate.BorderSides = ToolStripStatusLabelBorderSides.All
            Me.ToolStripStatusLabelDate.AutoSize = True
            ' The surrounding spaces pad the text inside the bordered label. ToShortDateString and
            ' ToLongTimeString use the current culture's formats.
            Me.ToolStripStatusLabelDate.Text = " " + Now().ToShortDateString + " "

            ' Inicializa Time
            Me.ToolStripStatusLabelTime.BorderStyle = Border3DStyle.Flat
            Me.ToolStripStatusLabelTime.BorderSides = ToolStripStatusLabelBorderSides.All
            Me.ToolStripStatusLabelTime.AutoSize = True
            Me.ToolStripStatusLabelTime.Text = " " + Now().ToLongTimeString + " "

            ' Inicializa CapsLock
            Me.ToolStripStatusLabelCapsLock.BorderStyle = Border3DStyle.Flat
            Me.ToolStripStatusLabelCapsLock.BorderSides = ToolStripStatusLabelBorderSides.All
            Me.ToolStripStatusLabelCapsLock.AutoSize = True
            If My.Computer.Keyboard.CapsLock = True Then
                ' " CapsLock ON  " and " CapsLock OFF " are both 14 characters, so the auto-sized
                ' label keeps its width when the state flips. The NumLock texts are paired the
                ' same way.
                Me.ToolStripStatusLabelCapsLock.Text = " CapsLock ON  "
            Else
                Me.ToolStripStatusLabelCapsLock.Text = " CapsLock OFF "
            End If

            ' Inicializa NumLock
            Me.ToolStripStatusLabelNumLock.BorderStyle = Border3DStyle.Flat
            Me.ToolStripStatusLabelNumLock.BorderSides = ToolStripStatusLabelBorderSides.All
            Me.ToolStripStatusLabelNumLock.AutoSize = True
            ' Only the text is set here, not BackColor, so the green highlight for an active lock
            ' first appears on the first tick, up to a second later.
            If My.Computer.Keyboard.NumLock = True Then
                Me.ToolStripStatusLabelNumLock.Text = " NumLock ON  "
            Else
                Me.ToolStripStatusLabelNumLock.Text = " NumLock OFF "
            End If

            ' Inicializa timer e inicia
            Me.Timer1.Interval = 1000
            Me.Timer1.Enabled = True
            Me.Timer1.Start()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs every second. It reads the clock and the key states again on each tick, so the date
    ''' also changes after midnight without a restart. Once a minute it runs the scheduled backup.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Update Time and Date 
            Me.ToolStripStatusLabelDate.Text = " " + Now().ToShortDateString + " "
            Me.ToolStripStatusLabelTime.Text = " " + Now().ToLongTimeString + " "

            ' Update CapsLock

            If My.Computer.Keyboard.CapsLock = True Then
                Me.ToolStripStatusLabelCapsLock.Text = " CapsLock ON  "
                Me.ToolStripStatusLabelCapsLock.BackColor = System.Drawing.Color.GreenYellow
            Else
                Me.ToolStripStatusLabelCapsLock.Text = " CapsLock OFF "
                Me.ToolStripStatusLabelCapsLock.BackColor = System.Drawing.Color.Transparent
            End If

            ' Update NumLock
            If My.Computer.Keyboard.NumLock = True Then
                Me.ToolStripStatusLabelNumLock.Text = " NumLock ON  "
                Me.ToolStripStatusLabelNumLock.BackColor = System.Drawing.Color.GreenYellow
            Else
                Me.ToolStripStatusLabelNumLock.Text = " NumLock OFF "
                Me.ToolStripStatusLabelNumLock.BackColor = System.Drawing.Color.Transparent
            End If

            ' The backup schedule (BackupAgendado, at most one copy a day) is checked once a minute.
            ' The timer stops meanwhile, as the check may show messages.
            Static UltimaVerificacaoBackup As Date
            ' The Static date keeps its value between ticks and starts as Date.MinValue, so the
            ' first tick after startup always runs the check. For example, with the last check at
            ' 10:00:30, a tick at 10:01:29 gives 0.98 minutes and skips, and a tick at 10:01:30
            ' gives 1.0 and runs.
            If Now.Subtract(UltimaVerificacaoBackup).TotalMinutes >= 1 Then
                ' The timestamp is saved before the check runs, so a slow or failing check still
                ' waits a full minute before the next try.
                UltimaVerificacaoBackup = Now
                Timer1.Stop()
                Dim oBackup As New BackupAgendado
                ' The folder must be assigned before VerificaAgenda, because the check is run on a
                ' fresh BackupAgendado each time and nothing else sets it here.
                oBackup.PastaBancoDados = m_Inicial.gsPastaBancoDados
                oBackup.VerificaAgenda()
                ' If VerificaAgenda throws, control jumps to the empty Catch and this Start is
                ' skipped, so Timer1 stays stopped and the status strip stops updating.
                Timer1.Start()
            End If
        Catch ex As Exception
        End Try
    End Sub

    '''' <summary> Atribui as lista de imagens </summary>
    Public Sub CarregaImageList(Optional ByVal iSelecao As Int32 = 0)

        ' Seven slots, indexes 0 to 6, one per image column read below, in the order
        ' CarregaImagemListaContas receives them. If no row is read, every slot stays Nothing and
        ' is still passed on.
        Dim DadosConta(6) As String
        ' Both are declared outside the Try so the Finally block can close whichever of them was
        ' created.
        Dim Conn As OleDbConnection = Nothing
        Dim Reader As OleDbDataReader = Nothing
        Dim Cmd As String
        Dim iLarguraImagem As Int32
        Dim iAlturaImagem As Int32

        ' The parameters are read only for selections 0 and 2, because only the account list uses
        ' DadosConta and the configured image size.
        Select Case iSelecao
            Case 0, 2 ' Lista de Contas
                Try
                    ' Conn goes in as Nothing and is used after the call, so the call assigns it.
                    ' When it returns False, no query runs and DadosConta stays empty.
                    If Conexao.AbreConexaoBancoDados(Conn, False, Nothing) = True Then
                        Cmd = "SELECT LarguraImagemCta, AlturaImagemCta, ImgCtaFechada, ImgCtaAberta, ImgCtaOperacao, ImgCtaImpressa, ImgCtaImpressa2, ImgCtaAlerta, ImgCtaFechar FROM Parametros WHERE Id = 1"
                        Reader = Oper_Dados.GetDataReader(Conn, Cmd)
                        ' Only the first row is read; the WHERE clause on Id = 1 limits the table
                        ' to that single parameter row.
                        If Reader.Read Then
                            DadosConta(0) = Reader.Item("ImgCtaFechada").ToString()
                            DadosConta(1) = Reader.Item("ImgCtaAberta").ToString()
                            DadosConta(2) = Reader.Item("ImgCtaOperacao").ToString()
                            DadosConta(3) = Reader.Item("ImgCtaImpressa").ToString()
                            DadosConta(4) = Reader.Item("ImgCtaImpressa2").ToString()
                            DadosConta(5) = Reader.Item("ImgCtaAlerta").ToString()
                            DadosConta(6) = Reader.Item("ImgCtaFechar").ToString()
                            ' 48 is the starting width and height. Each value is passed with its
                            ' column to Converte.CToInt, and the result replaces it.
                            iLarguraImagem = 48
                            iAlturaImagem = 48
                            iLarguraImagem = Converte.CToInt(Reader.Item("LarguraImagemCta"), iLarguraImagem)
                            iAlturaImagem = Converte.CToInt(Reader.Item("AlturaImagemCta"), iAlturaImagem)
                            ImageList_Contas.TransparentColor = Color.Transparent
                            ImageList_Contas.ColorDepth = ColorDepth.Depth8Bit
                            ' In Windows Forms, changing ImageSize or ColorDepth on an ImageList
                            ' clears the images it already holds, so the account images must be
                            ' reloaded after this; the second Select does that for selections 0
                            ' and 2. A size outside 1 to 256 pixels throws and is reported by the
                            ' Catch below.
                            ImageList_Contas.ImageSize = New Size(iLarguraImagem, iAlturaImagem)
                        End If
                        ' The reader and connection are closed here and again in Finally. A second
                        ' Close on an already closed OleDb reader or connection does nothing, so
                        ' the double call is harmless.
                        Reader.Close()
                        Conn.Close()
                    End If

                Catch ex As Exception
                    ' The error is shown, but the method goes on to the second Select and loads
                    ' the lists with whatever DadosConta holds at that point.
                    MessageBox.Show(ex.Message, "CarregaImageList - parametros")
                Finally
                    ' Reader is still Nothing when the connection failed to open or GetDataReader
                    ' threw, so it is tested before closing.
                    If Reader IsNot Nothing Then Reader.Close()
                    If Conn IsNot Nothing Then Conn.Close()
                End Try
        End Select

        ' Selection 0 loads all three lists, 1 only products, 2 only accounts and 3 only waiter
        ' photos. Any other value loads nothing and, since the first Select also skips it, does
        ' nothing at all.
        Select Case iSelecao
            Case 0
                CargaImagem.CarregaImagemListaProdutos(ImageList_Produtos)
                CargaImagem.CarregaImagemListaContas(ImageList_Contas, DadosConta)
                CargaImagem.CarregaImagemFotoGarcons(ImageList_FotoGarcons)
            Case 1
                CargaImagem.CarregaImagemListaProdutos(ImageList_Produtos)
            Case 2
                CargaImagem.CarregaImagemListaContas(ImageList_Contas, DadosConta)
            Case 3
                CargaImagem.CarregaImagemFotoGarcons(ImageList_FotoGarcons)
        End Select
    End Sub

#Region " Ajuda "

    ''' <summary>
    ''' The navigator and keyword are set on the form itself, not on the menu item, so pressing F1
    ''' anywhere on the form uses whatever the most recent hover stored. Each hover overwrites the
    ''' previous keyword.
    ''' </summary>
    Private Sub ConfigHelpProvider(iHelpNavigator As HelpNavigator, _
                                   sKeyWord As String)
        Try
            HelpProvider1.SetHelpNavigator(Me, iHelpNavigator)
            HelpProvider1.SetHelpKeyword(Me, sKeyWord)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "MDIParent1.ConfigHelpProvider")
        End Try
    End Sub

    ''' <summary>
    ''' Hovering the bare menu strip resets the keyword to empty, so a help request there is not
    ''' tied to the last item the mouse passed over.
    ''' </summary>
    Private Sub MenuStrip_MouseHover(sender As Object, _
                                     e As EventArgs) Handles MenuStrip.MouseHover
        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           String.Empty)
    End Sub

    ''' <summary>
    ''' Every handler below finds the item by its Name string, not by object reference, so renaming
    ''' a menu item in the designer silently drops it to Case Else and an empty keyword. CType
    ''' throws if sender is not a ToolStripItem, and nothing in these handlers catches that.
    ''' </summary>
    Private Sub Arquivo_ToolStripMenuItem_MouseHover(sender As Object, _
                                                     e As EventArgs) Handles Contribuinte_ToolStripMenuItem.MouseHover, _
                                                                             RetiradaDeCaixa_ToolStripMenuItem.MouseHover, _
                                                                             SuprimentoDeCaixa_ToolStripMenuItem.MouseHover, _
                                                                             CopiaDeSegurança_ToolStripMenuItem.MouseHover, _
                                                                             ReparaBancoDeDados_ToolStripMenuItem.MouseHover, _
                                                                             TrocaUsuario_ToolStripMenuItem.MouseHover, _
                                                                             AlteraSenha_ToolStripMenuItem.MouseHover, _
                                                                             Sair_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        ' Each of the handlers has this same layout: cast, reset, Select on Name, then one call to
        ' ConfigHelpProvider with KeywordIndex.
        sMenuIdentifier = CType(sender, ToolStripItem).Name
        sMenuKeyWord = String.Empty
        Select Case sMenuIdentifier

            Case "Contribuinte_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Dados_do_Contribuinte
            Case "RetiradaDeCaixa_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Retirada_de_Caixa
            Case "SuprimentoDeCaixa_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Suprimento_de_Caixa
            Case "CopiaDeSegurança_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Copia_de_Seguranca
            Case "ReparaBancoDeDados_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Repara_Banco_de_Dados
            Case "TrocaUsuario_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Logoff_do_Usuario
            Case "AlteraSenha_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Altera_Senha_Usuario
            Case "Sair_ToolStripMenuItem"
                ' Unlike the other entries, this keyword is a literal and not a resource string,
                ' so localizing the resources does not change it.
                sMenuKeyWord = "Sair"

            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

    ''' <summary>
    ''' AuditoriaToolStripMenuItem is also in the Handles list of the next handler, so one hover on
    ''' it runs both. Both assign HLP_Auditoria, so the keyword ends up the same whichever runs
    ''' last.
    ''' </summary>
    Private Sub Arquivo_Administracao_ToolStripMenuItem_MouseHover(sender As Object, _
                                                                   e As EventArgs) Handles Configuracoes_ToolStripMenuItem.MouseHover, _
                                                                                           AgendamentoBackup_ToolStripMenuItem.MouseHover, _
                                                                                           AuditoriaToolStripMenuItem.MouseHover, _
                                                                                           ItensDeCaixa_ToolStripMenuItem.MouseHover, _
                                                                                           UnidadeMedidas_ToolStripMenuItem.MouseHover, _
                                                                                           Computadores_ToolStripMenuItem.MouseHover, _
                                                                                           CadastroUsuarios_ToolStripMenuItem.MouseHover, _
                                                                                           CadastroPapeis_ToolStripMenuItem.MouseHover, _
                                                                                           PermissoesMenu_ToolStripMenuItem.MouseHover, _
                                                                                           PermissoesAtividades_ToolStripMenuItem.MouseHover, _
                                                                                           DadosConexao_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        sMenuIdentifier = CType(sender, ToolStripItem).Name
        sMenuKeyWord = String.Empty

        ' A name listed in Handles but missing from this Select would still reach Case Else and
        ' clear the keyword, so adding a menu item needs both a Handles entry and a Case.
        Select Case sMenuIdentifier
            Case "Configuracoes_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Configuracoes
            Case "AgendamentoBackup_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Agendamento_Backup
            Case "AuditoriaToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Auditoria
            Case "ItensDeCaixa_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Tabela_Itens_de_Caixa
            Case "UnidadeMedidas_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Tabela_de_Unidades
            Case "Computadores_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Tabela_de_Computadores
            Case "CadastroUsuarios_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Cadastro_de_Usuarios
            Case "CadastroPapeis_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Cadastro_de_Funcoes
            Case "PermissoesMenu_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Permissao_Menu
            Case "PermissoesAtividades_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Permissao_Atividade
            Case "DadosConexao_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Dados_Conexao

            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

    ''' <summary>
    ''' The auditing tables each get their own history topic, and the parent auditing item points to
    ''' the general auditing topic.
    ''' </summary>
    Private Sub Arquivo_Adm_Auditoria_ToolStripMenuItem_MouseHover(sender As Object, _
                                                                   e As EventArgs) Handles AuditoriaToolStripMenuItem.MouseHover, _
                                                                                           TabelaComandasEncerradas_ToolStripMenuItem.MouseHover, _
                                                                                           TabelaComandasAbertas_ToolStripMenuItem.MouseHover, _
                                                                                           TabelaFaturamento_ToolStripMenuItem.MouseHover, _
                                                                                           TabelaAcumuladoCaixa_ToolStripMenuItem.MouseHover, _
                                                                                           TabelaTaxaDeServico_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        sMenuIdentifier = CType(sender, ToolStripItem).Name
        sMenuKeyWord = String.Empty
        Select Case sMenuIdentifier

            Case "AuditoriaToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Auditoria
            Case "TabelaComandasEncerradas_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Historico_Contas_Encerradas
            Case "TabelaComandasAbertas_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Historico_Contas_Abertas
            Case "TabelaFaturamento_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Historico_do_Faturamento
            Case "TabelaAcumuladoCaixa_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Historico_Acumulado_no_Caixa
            Case "TabelaTaxaDeServico_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Historico_Taxa_de_Serviço

            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

    ''' <summary>
    ''' These items cover the processing utilities. Keys are matched exactly, so the spelling
    ''' "Utililarios" must stay as it is in the designer name.
    ''' </summary>
    Private Sub Arquivo_Adm_Processamentos_ToolStripMenuItem_MouseHover(sender As Object, _
                                                                        e As EventArgs) Handles ZerarTaxaServicoConta_ToolStripMenuItem.MouseHover, _
                                                                                                LimparLancamentosDeContasCorrente_ToolStripMenuItem.MouseHover, _
                                                                                                MigracaoDeVersao_ToolStripMenuItem.MouseHover, _
                                                                                                Utililarios_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        sMenuIdentifier = CType(sender, ToolStripItem).Name

        sMenuKeyWord = String.Empty
        ' The keyword is reset to empty just before the Select, so an unmatched name can never
        ' keep a keyword left over from an earlier hover.
        Select Case sMenuIdentifier
            Case "ZerarTaxaServicoConta_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Zerar_Taxa_de_Servico_de_Conta
            Case "LimparLancamentosDeContasCorrente_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Limpa_Lancamentos_Conta_Corrente
            Case "MigracaoDeVersao_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Migracao_de_Versao
            Case "Utililarios_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Utilitarios
            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

    ''' <summary>
    ''' These are the registration screens: accounts, products, waiters, locations, groups and order
    ''' notes, each with its own help topic.
    ''' </summary>
    Private Sub Cadastros_ToolStripMenuItem_MouseHover(sender As Object, _
                                                       e As EventArgs) Handles CadastroContas_ToolStripMenuItem.MouseHover, _
                                                                               CadastroProdutos_ToolStripMenuItem.MouseHover, _
                                                                               CadastroGarcons_ToolStripMenuItem.MouseHover, _
                                                                               CadastroLocais_ToolStripMenuItem.MouseHover, _
                                                                               CadastroGrupos_ToolStripMenuItem.MouseHover, _
                                                                               CadastroObsPedidos_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        sMenuIdentifier = CType(sender, ToolStripItem).Name
        sMenuKeyWord = String.Empty
        Select Case sMenuIdentifier

            Case "CadastroContas_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Cadastro_de_Contas
            Case "CadastroProdutos_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Cadastro_de_Produtos
            Case "CadastroGarcons_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Cadastro_de_Garcons
            Case "CadastroLocais_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Cadastro_de_Locais
            Case "CadastroGrupos_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Cadastro_de_Grupos
            Case "CadastroObsPedidos_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Cadastro_de_Observacao_Pedido
            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

    ''' <summary>
    ''' Both waiter selection items, by photo and by code, get separate topics even though they lead
    ''' to the same kind of choice.
    ''' </summary>
    Private Sub Comanda_ToolStripMenuItem_MouseHover(sender As Object, _
                                                       e As EventArgs) Handles ComandaGarcomContas_ToolStripMenuItem.MouseHover, _
                                                                               SelecaoGarcomFoto_ToolStripMenuItem.MouseHover, _
                                                                               SelecaoGarcomCodigo_ToolStripMenuItem.MouseHover, _
                                                                               ComandaContas_ToolStripMenuItem.MouseHover, _
                                                                               ComandaClienteCC_ToolStripMenuItem.MouseHover, _
                                                                               ComandaGarcomClientesCC_ToolStripMenuItem.MouseHover, _
                                                                               TransfereItem_ToolStripMenuItem.MouseHover, _
                                                                               TransfereConta_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        sMenuIdentifier = CType(sender, ToolStripItem).Name
        sMenuKeyWord = String.Empty
        ' Matching is exact and case-sensitive, as Visual Basic's default Option Compare Binary
        ' applies to Select Case on strings.
        Select Case sMenuIdentifier
            Case "ComandaGarcomContas_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Quadro_de_Garcons_e_Contas
            Case "SelecaoGarcomFoto_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Selecao_Garcom_Foto
            Case "SelecaoGarcomCodigo_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Selecao_Garcom_Codigo
            Case "ComandaContas_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Quadro_de_Contas
            Case "ComandaClienteCC_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Quadro_de_Clientes_C_Corrente
            Case "ComandaGarcomClientesCC_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Quadro_de_Garcons_e_Clientes_C_Corrente
            Case "TransfereItem_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Transfere_Itens
            Case "TransfereConta_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Transfere_Conta
            Case "QuadroContasDesativadas_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Quadro_de_Contas_Desativadas

            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

    ''' <summary>
    ''' This is the longest handler, with thirteen report items. Two names have no underscore after
    ''' "Relatorio" and one contains "ç", and these must match the designer names exactly.
    ''' </summary>
    Private Sub Relatorios_ToolStripMenuItem_MouseHover(sender As Object, _
                                                        e As EventArgs) Handles NoMonitor_ToolStripMenuItem.MouseHover, _
                                                                                Relatorio_AcumuladoNoCaixa_ToolStripMenuItem.MouseHover, _
                                                                                Relatorio_FaturamentoDiario_ToolStripMenuItem.MouseHover, _
                                                                                Relatorio_FaturamentoMensal_ToolStripMenuItem.MouseHover, _
                                                                                Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem.MouseHover, _
                                                                                Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem.MouseHover, _
                                                                                Relatorio_ResumoDiarioPorConta_ToolStripMenuItem.MouseHover, _
                                                                                Relatorio_ResumoMensalPorConta_ToolStripMenuItem.MouseHover, _
                                                                                Relatorio_TotaisDasContas_ToolStripMenuItem.MouseHover, _
                                                                                Relatorio_ResumoDosImpostos_ToolStripMenuItem.MouseHover, _
                                                                                Relatorio_ResumoProdutosVendidos_ToolStripMenuItem.MouseHover, _
                                                                                RelatorioFaturamentoDiaADia_ToolStripMenuItem.MouseHover, _
                                                                                RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        sMenuIdentifier = CType(sender, ToolStripItem).Name
        sMenuKeyWord = String.Empty
        Select Case sMenuIdentifier

            Case "NoMonitor_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_No_Monitor
            Case "Relatorio_AcumuladoNoCaixa_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Acumulado_no_Caixa
            Case "Relatorio_FaturamentoDiario_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Faturamento_Diario
            Case "Relatorio_FaturamentoMensal_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Faturamento_Mensal
            Case "Relatorio_ResumoDiarioPorGarcom_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Resumo_Diario_Garcom
            Case "Relatorio_ResumoMensalPorGarcom_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Resumo_Mensal_Garcom
            Case "Relatorio_ResumoDiarioPorConta_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Resumo_Diario_Conta
            Case "Relatorio_ResumoMensalPorConta_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Resumo_Mensal_Conta
            Case "Relatorio_TotaisDasContas_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Totais_Contas
            Case "Relatorio_ResumoDosImpostos_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Resumo_Impostos
            Case "Relatorio_ResumoProdutosVendidos_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Resumo_Produtos_Vendidos
            Case "RelatorioFaturamentoDiaADia_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Faturamento_dia_a_dia
            ' The item for products sold per waiter maps to the waiter billing help resource, so
            ' both subjects share one help topic.
            Case "RelatorioProdutosVendidosPorGarçom_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Faturamento_por_Garcom
            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

    ''' <summary>
    ''' The current-account items: client registration, account maintenance and statement.
    ''' </summary>
    Private Sub ContasCorrente_ToolStripMenuItem_MouseHover(sender As Object, _
                                                            e As EventArgs) Handles CadastroDeClientes_ToolStripMenuItem.MouseHover, _
                                                                                    ManutencaoContaCorrente_ToolStripMenuItem.MouseHover, _
                                                                                    ExtratoContaCorrente_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        sMenuIdentifier = CType(sender, ToolStripItem).Name
        sMenuKeyWord = String.Empty
        Select Case sMenuIdentifier
            Case "CadastroDeClientes_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Cadastro_de_Clientes
            Case "ManutencaoContaCorrente_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Conta_Corrente
            Case "ExtratoContaCorrente_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Extrato_Conta_Corrente
            Case "AtualizaSaldoCC_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Atualiza_Saldo_Conta_Corrente
            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

    ''' <summary>
    ''' The stock items include the inventory report, which is placed under stock rather than under
    ''' the reports handler above.
    ''' </summary>
    Private Sub Estoque_ToolStripMenuItem_MouseHover(sender As Object, _
                                                     e As EventArgs) Handles LancamentosDeEntrada_ToolStripMenuItem.MouseHover, _
                                                                            ManutencaoDosSaldosEstoque_ToolStripMenuItem.MouseHover, _
                                                                            Relatorio_Inventario_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        sMenuIdentifier = CType(sender, ToolStripItem).Name
        sMenuKeyWord = String.Empty
        Select Case sMenuIdentifier

            Case "LancamentosDeEntrada_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Lancamento_Entrada_Estoque
            Case "ManutencaoDosSaldosEstoque_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Manutencao_Saldos_Estoque
            Case "Relatorio_Inventario_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Relatorio_Inventario
            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

    ''' <summary>
    ''' The toolbar and status bar toggles each have a help topic for the bar they show or hide.
    ''' </summary>
    Private Sub Ferramentas_ToolStripMenuItem_MouseHover(sender As Object, _
                                                         e As EventArgs) Handles ToolBar_ToolStripMenuItem.MouseHover, _
                                                                                 StatusBar_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        sMenuIdentifier = CType(sender, ToolStripItem).Name
        sMenuKeyWord = String.Empty
        Select Case sMenuIdentifier

            Case "ToolBar_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Barra_de_Ferramentas
            Case "StatusBar_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Barra_de_Status

            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

    ''' <summary>
    ''' The help menu's own items: update, registration and the about box.
    ''' </summary>
    Private Sub Ajuda_ToolStripMenuItem_MouseHover(sender As Object, _
                                                   e As EventArgs) Handles Atualizacao_ToolStripMenuItem.MouseHover, _
                                                                           Registro_ToolStripMenuItem.MouseHover, _
                                                                           SobreAplicativo_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        sMenuIdentifier = CType(sender, ToolStripItem).Name
        sMenuKeyWord = String.Empty

        Select Case sMenuIdentifier
            Case "Atualizacao_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Atualizacao
            Case "Registro_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Registro_Aplicativo
            Case "SobreAplicativo_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Sobre_o_Aplicativo
            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

    ''' <summary>
    ''' The parent Android menu item is in the Handles list together with its children, so hovering
    ''' the parent also sets a topic.
    ''' </summary>
    Private Sub InterfaceAndroid_ToolStripMenuItem_MouseHover(sender As Object, _
                                                              e As EventArgs) Handles CadastrodeDispositivos_ToolStripMenuItem.MouseHover, _
                                                                                      ComunicaçãoAndroid_ToolStripMenuItem.MouseHover, _
                                                                                      InterfaceAndroid_ToolStripMenuItem.MouseHover, _
                                                                                      PedidosNoMonitor_ToolStripMenuItem.MouseHover
        Dim sMenuIdentifier As String
        Dim sMenuKeyWord As String

        sMenuIdentifier = CType(sender, ToolStripItem).Name
        sMenuKeyWord = String.Empty

        Select Case sMenuIdentifier
            Case "CadastrodeDispositivos_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Cadastro_de_Dispositivos
            ' Two names share one case, so the parent item and the communication item open the
            ' same topic.
            Case "ComunicaçãoAndroid_ToolStripMenuItem", _
                 "InterfaceAndroid_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Comunicacao_Android
            Case "PedidosNoMonitor_ToolStripMenuItem"
                sMenuKeyWord = My.Resources.HLP_Pedidos_Monitor
            Case Else
                sMenuKeyWord = String.Empty
        End Select

        ' The keyword is empty here only through Case Else, and then ConfigHelpProvider clears the
        ' topic the same way the menu strip hover does.
        ConfigHelpProvider(HelpNavigator.KeywordIndex, _
                           sMenuKeyWord)
    End Sub

#End Region


End Class
