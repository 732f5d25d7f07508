' Holds the application-wide constants, enumerations and global state, along with the startup and
' connection-setup routines that fill that state. Main sets the working folder and the UI
' language. LerDadosConexaoDB migrates an old working folder when one is found, copies the
' AppConfig file into the working folder, copies registry values once, and loads the database
' folder into gsPastaBancoDados. Several enums are tied together by value: OrigemFechamentoConta
' and eOrigemAtualizaContas reuse FormOrigem numbers, and EMatriz reuses xInsert and xUpdate, so
' renumbering the source changes the others. AppConfig section and key names appear both as
' constants and as literals in ImplantaNovaPastaTrabalho, so the two must change together.
Imports System.IO

Module Constantes

#Region "CONSTANTES LINGUAGEM"

    ''' <summary>
    ''' The same codes appear as literals in MDIParent1's language menu, where "en" and "en-US" are
    ''' matched exactly and any other code only by its first two letters.
    ''' </summary>
    Public Const LANGUAGE_PT As String = "pt"
    Public Const LANGUAGE_PT_BR As String = "pt-BR"
    Public Const LANGUAGE_EN As String = "en"
    Public Const LANGUAGE_EN_US As String = "en-US"
    Public Const LANGUAGE_ES As String = "es"
    Public Const LANGUAGE_IT As String = "it"

    ''' <summary>
    ''' Values start at 1, so zero or an unset integer matches no member.
    ''' </summary>
    Public Enum ModeloCupom
        modelo1_40col = 1
        modelo2_40col = 2
        modelo3_32col = 3
    End Enum

#End Region

#Region "INFORMACOES BRADAFEN"
    Public Const kEmailBRADAFEN As String = "contato@softvendor.example"
    Public Const kSiteBRADAFEN As String = "www.softvendor.example"
    Public Const kTelefoneBRADAFEN As String = "+55 00 900000000"
    Public Const kNomeDB As String = "DB_Comanda.MDB"
    Public Const kSenhaDB As String = "<DB_PASSWORD>"
    Public Const kPwdBradafenCi As String = "<PASSWORD>"
    ' Esta senha será alterada pelo configurador (Utilit), caso exista
    ' Se não, será mantida esta mesma.

    Public Const kBancoPedidos As String = "Pedidos.MDB"
    Public Const kBancoReceitas As String = "Receitas.MDB"

    Public Const kBcoMatrizAccess As String = "db_matrizcmd-{0}.mdb"
    ''' <summary>
    ''' "{0}" is filled with String.Format, and AtribuiHelpFile builds the same pattern from the
    ''' first two letters of the language, so "pt-BR" gives "Comanda-pt.chm".
    ''' </summary>
    Public Const kHelpFile As String = "Comanda-{0}.chm"

#End Region

#Region "PASTAS DO APLICATIVO"
    ''' <summary>
    ''' Default working folder; Main replaces it on systems without drive letters.
    ''' </summary>
    Public Const PASTA_TRABALHO As String = "C:\Arquivos de Programas BRADAFEN\Comanda"
    ''' <summary>
    ''' Starts with a separator and has no drive. LerDadosConexaoDB appends it to the program-files
    ''' folder to look for an old installation holding ARQUIVO_EXE1_CONFIG.
    ''' </summary>
    Public Const PASTA_TRABALHO_OLD As String = "\BRADAFEN Aplicativos\Comanda"
    ' CONSTANTE utilizada somente para gerar a nova pasta para evitar problemas com acesso VISTA
    Public Const ARQUIVO_EXE1_CONFIG As String = "Comanda.exe1.config"
    Public Const ARQUIVO_EXE_CONFIG As String = "Comanda.exe.config"
#End Region

#Region "CONSTANTES DE CONFIGURAÇÃO DE PARAMETROS DO APLICATIVO"
    ' Constante para ID de Aplicativo
    Public Const kId_Aplicativo As Integer = 210

    'Constante do nro de dias do periodo demonstrativo do aplicativo
    Public Const kPrazoDemo As Integer = 20

    ' Constante do Titulo do Aplicativo
    ' MN letra pesquisada em portugues é alterada para "comanda" para o show me
    Public Const kAppTitulo As String = "COMANDA 3.1 NET"
    Public Const kRedTitulo As String = "comanda"

    Public Const kDiasFolgaLicença As Integer = 0

    Public Const HORAS_ADD_VC_LIC As Integer = 6
#End Region

#Region "CONSTANTE DE AppSettings - ARQUIVO XML CONFIGURAÇÕES DO APLICATIVO"
    ' Constantes de seção
    Public Const kSecaoAppSettings As String = "appSettings"
    ''' <summary>
    ''' Read with the default "1" by LerDadosConexaoDB, which saves "0" during the first run, so the
    ''' registry copy is tried on that run only.
    ''' </summary>
    Public Const kKeyNovaInst As String = "nova_inst"
    ''' <summary>
    ''' Read under kRegSecaoDB. ImplantaNovaPastaTrabalho writes "1" after the folder migration,
    ''' which stops later runs from looking for the old folder.
    ''' </summary>
    Public Const KEY_NOVA_PASTA As String = "nova_pasta"

    ' Constantes de dados Database
    Public Const kRegSecaoDB As String = "DataBase"
    ''' <summary>
    ''' Parsed with CBool: "0" or a missing value (default "0") gives False, and any non-zero number
    ''' gives True. Text that is neither numeric nor True/False raises InvalidCastException.
    ''' </summary>
    Public Const kKeyDBImplantado As String = "instalado"

    Public Const kKeyUserGen As String = "user"
    Public Const kKeyPwdGen As String = "senha"
    Public Const kKeyServidor As String = "servidor"
    Public Const kKeyProvedor As String = "provedor"
    Public Const kKeyBcoDados As String = "bancodados"
    ''' <summary>
    ''' ImplantaNovaPastaTrabalho writes this key and kKeyPathPedidos as literal strings equal to
    ''' these values, so renaming either constant must be mirrored there.
    ''' </summary>
    Public Const kKeyPathBco As String = "pastabanco"
    Public Const kKeyPathPedidos As String = "pastapedidos"
    Public Const kKeyStrConexao As String = "string_conexao"
    Public Const kKeyPortaWiFi As String = "porta"
    ''' <summary>
    ''' Differs from kKeyBcoDados only in letter case, just as KEY_PASTA_BANCO differs from
    ''' kKeyPathBco.
    ''' </summary>
    Public Const KEY_BANCO_DADOS As String = "BancoDados"
    Public Const KEY_PASTA_BANCO As String = "PastaBanco"

    ' Constantes de operacao
    Public Const kLerReg As Integer = 0
    Public Const kSalvaReg As Integer = 1

#End Region

#Region "CONSTANTES DE CONFIGURAÇÃO DOS FORMULÁRIOS"
    Public Const CHV_CONFIG_FORM As String = "Formularios"
    ''' <summary>
    ''' Suffixes appended to a form name to build a key under CHV_CONFIG_FORM. "MDIParent1" &amp;
    ''' CHV_WIDTH gives "MDIParent1.Width", the key LerDadosConexaoDB reads to decide whether to
    ''' copy the AppConfig file.
    ''' </summary>
    Public Const CHV_HEIGHT As String = ".Height"
    Public Const CHV_WIDTH As String = ".Width"
    Public Const CHV_TOP As String = ".Top"
    Public Const CHV_LEFT As String = ".Left"
    Public Const CHV_COR_FUNDO As String = "192;255;255"

    ''' <summary>
    ''' Values run from 0 to 3 in the order Top, Left, Height, Width, which differs from the order
    ''' of the CHV_ suffixes above.
    ''' </summary>
    Public Enum PropFrm
        xTop
        xLeft
        xHeight
        xWidth
    End Enum
#End Region

#Region "CONSTANTE DE dadosconexao.xml"

#End Region

#Region "CHAVES XML das funções de conexão"

#End Region

#Region "PermissoesAtividades"
    ''' <summary>
    ''' A member without an explicit value takes the previous value plus one, which gives the
    ''' numbers in the trailing comments. Inserting a member inside a block shifts every later
    ''' implicit value up to the next explicit one: a new member right after 1110 would make
    ''' Incluir_cadastro_de_contas 1112.
    ''' </summary>
    Public Enum enAtividade
        Alterar_item_antes_da_emissao_do_cupom = 1001
        Alterar_item_apos_a_emissao_do_cupom ' 1002
        Excluir_item_antes_da_emissao_do_cupom ' 1003
        Excluir_item_apos_a_emissao_do_cupom ' 1004
        Transferir_uma_conta_para_outra_conta = 1010
        Transferir_item_de_uma_conta_para_outra_conta = 1015
        Imprimir_cupom = 1020
        Encerrar_conta = 1025
        Encerrar_conta_sem_a_emissao_do_cupom = 1030

        Manutencao_geral_cadastro_de_contas = 1110
        Incluir_cadastro_de_contas ' 1111
        Alterar_cadastro_de_contas ' 1112
        Excluir_cadastro_de_contas ' 1113
        Relatorio_cadastro_de_contas ' 1114

        Manutencao_geral_cadastro_de_produtos = 1120
        Incluir_cadastro_de_produtos ' 1121
        Alterar_cadastro_de_produtos ' 1122
        Excluir_cadastro_de_produtos ' 1123
        Relatorio_cadastro_de_produtos ' 1124

        Manutencao_geral_cadastro_de_garcons = 1130
        Incluir_cadastro_de_garcons ' 1131
        Alterar_cadastro_de_garcons ' 1132
        Excluir_cadastro_de_garcons ' 1133
        Relatorio_cadastro_de_garcons ' 1134

        Manutencao_geral_cadastro_de_grupos = 1140
        Incluir_cadastro_de_grupos ' 1141
        Alterar_cadastro_de_grupos ' 1142
        Excluir_cadastro_de_grupos ' 1143

        Manutencao_geral_cadastro_de_locais = 1150
        Incluir_cadastro_de_locais ' 1151
        Alterar_cadastro_de_locais ' 1152
        Excluir_cadastro_de_locais ' 1153

        Manutencao_geral_cadastro_de_observacoes = 1160
        Incluir_cadastro_de_observacoes ' 1161
        Alterar_cadastro_de_observacoes ' 1162
        Excluir_cadastro_de_observacoes ' 1163

        Manutencao_geral_cadastro_de_clientes = 1170
        Incluir_cadastro_de_clientes ' 1171
        Alterar_cadastro_de_clientes ' 1172
        Excluir_cadastro_de_clientes ' 1173

#Region "Dispositivos wifi"

        Manutencao_geral_cadastro_de_dispositivos = 1180
        Incluir_cadastro_de_dispositivos ' 1181
        Alterar_cadastro_de_dispositivos ' 1182
        Excluir_cadastro_de_dispositivos ' 1183
#End Region
    End Enum

    Public Enum OrigemPermComanda
        Login = 0
        frmConfiguracoes = 1
        frmComanda1 = 2
        frmOutros = 3
    End Enum

    ''' <summary>
    ''' Members after QuadroSelGarcomNum count on from 1, giving QuadroSelCliente 4, QuadroDelivery
    ''' 5, ContaCorrente 6, QuadroGarcomCliente 7 and QuadroSelNumGarcConta 8. EmissaoCupomConta
    ''' jumps to 99.
    ''' </summary>
    Public Enum FormOrigem
        OperadorDireto = 0 ' Para mascarar no BCO de Permissões
        QuadroSelGarcomNum = 1
        QuadroSelGarcomFoto
        QuadroSelMisto
        QuadroSelCliente
        QuadroDelivery
        ContaCorrente
        QuadroGarcomCliente
        QuadroSelNumGarcConta
        EmissaoCupomConta = 99
    End Enum

    ''' <summary>
    ''' Origem com que frmEncerramentoConta é aberto: o mi_Origem do frmComanda1 (FormOrigem) ou a
    ''' manutenção de conta corrente.
    ''' </summary>
    Public Enum OrigemFechamentoConta
        ''' <summary>
        ''' Resolves to 0, 4 and 6, the FormOrigem values of OperadorDireto, QuadroSelCliente and
        ''' ContaCorrente, so a matching FormOrigem value casts straight to this enum.
        ''' </summary>
        FechamentoConta = FormOrigem.OperadorDireto
        FluxoCaixa = FormOrigem.QuadroSelCliente
        ContaCorrente = FormOrigem.ContaCorrente
    End Enum

    ''' <summary>
    ''' A mesma origem vista por EncerramentoConta: entrega (taxa de entrega no lugar da taxa de
    ''' serviço), conta de cliente e recebimento de conta corrente (só o saldo do caixa).
    ''' </summary>
    Public Enum eOrigemAtualizaContas
        ''' <summary>
        ''' Resolves to 4, 5 and 6, the same numbers as kOrigemFrmClientes, kOrigemFrmDelivery and
        ''' kOrigemFrmCCorrente.
        ''' </summary>
        OrigemFinalizaEntregaNoBar = FormOrigem.QuadroSelCliente
        OrigemFinalizaMotoBoy = FormOrigem.QuadroDelivery
        OrigemRelContasParaReceber = FormOrigem.ContaCorrente
    End Enum

    ''' <summary>
    ''' Posições do vetor bHasChanges de SalvaDados.SalvaDataTable; TP_tot é o tamanho do vetor.
    ''' </summary>
    Public Enum EMatriz
        ''' <summary>
        ''' Takes its values from xInsert (0) and xUpdate (1), declared further down the module, so
        ''' changing those constants moves these positions.
        ''' </summary>
        TP_AutoIncremento = xInsert
        TP_Update = xUpdate
        TP_tot = 3
    End Enum

    ''' <summary>
    ''' Papel (Id_Papel) dado aos garçons importados da versão anterior.
    ''' </summary>
    Public Enum EPapel
        FIXO = 4
    End Enum

    ''' <summary>
    ''' Tipos de licença gravados no registro (FatorTipo); a demonstração é o tipo 0.
    ''' </summary>
    Public Enum Tipo_Licenca
        cDemo = 0
    End Enum

#End Region

#Region "CONSTANTES DATA"
    ''' <summary>
    ''' In .NET date formats "/" stands for the culture's date separator and ":" for its time
    ''' separator, so output changes under cultures that use other separators. The US variants only
    ''' swap day and month: day 5 of month 3 prints as 05/03 here and as 03/05 in the US mask.
    ''' </summary>
    Public Const kMascDataY2 As String = "dd/MM/yy"
    Public Const kMascDataY2US As String = "MM/dd/yy"
    Public Const MASCARA_DATA_Y4 As String = "dd/MM/yyyy"
    Public Const kMascDataY4US As String = "MM/dd/yyyy"
    ' ****************************************************************
    Public Const kMascDataY2HHmm As String = "dd/MM/yy HH:mm"
    Public Const kMascDataY2HHmmUS As String = "MM/dd/yy HH:mm"
    Public Const kMascDataY2HHmmss As String = "dd/MM/yy HH:mm:ss"
    Public Const kMascDataY2HHmmssUS As String = "MM/dd/yy HH:mm:ss"
    ' ****************************************************************
    Public Const kMascDataY4HHmm As String = "dd/MM/yyyy HH:mm"
    Public Const kMascDataY4HHmmUS As String = "MM/dd/yyyy HH:mm"
    Public Const kMascDataY4HHmmss As String = "dd/MM/yyyy HH:mm:ss"
    Public Const kMascDataY4HHmmssUS As String = "MM/dd/yyyy HH:mm:ss"
#End Region

#Region "CONSTANTES HORA"
    ''' <summary>
    ''' In a numeric custom format the colons are literals between digit pairs, so the number 93015
    ''' formats as "09:30:15".
    ''' </summary>
    Public Const kMascHora As String = "00:00:00"
#End Region

#Region "CONSTANTES VALOR"
    ''' <summary>
    ''' Groups thousands and always shows two decimals, because "," and "." stand for the culture's
    ''' separators. 1234567.5 gives "1,234,567.50" under the invariant culture and "1.234.567,50"
    ''' under pt-BR.
    ''' </summary>
    Public Const kMascValor As String = "###,###,##0.00"
    ''' <summary>
    ''' Has three sections, for positive, negative and zero values. A positive value gets a literal
    ''' " D", and a negative one loses its minus sign and gets " C", so -12.5 becomes "12.50 C" in
    ''' the invariant culture. Zero prints as "0.00" followed by spaces.
    ''' </summary>
    Public Const kMascValorDC As String = "###,###,##0.00 \D;###,###,##0.00 \C;0.00 \  "
    ''' <summary>
    ''' Composite format for String.Format with the value as argument 0, using the same pattern as
    ''' kMascValor.
    ''' </summary>
    Public Const kMascMoney As String = "{0:###,###,##0.00}"
    Public Const kMascQuant As String = "###,###,##0"
    ''' <summary>
    ''' Same patterns as kMascDataY2HHmmss and kMascDataY4HHmmss.
    ''' </summary>
    Public Const kDataY2Hora As String = "dd/MM/yy HH:mm:ss"
    Public Const kDataY4Hora As String = "dd/MM/yyyy HH:mm:ss"
    Public Const kMascAliqIcms As String = "#0.00"

    Public Enum eSoNum
        NãoAceitarDecimal
        AceitarDecimal
        TrocaDecimal
    End Enum
#End Region

#Region "CONSTANTES TIPO OPERACAO"
    Public Const kOrigemCarga As Integer = 0
    Public Const kOrigemLogoff As Integer = 1
    Public Const kOrigemUtilit As Integer = 2
    Public Const kOrigemFrmClosing As Integer = 3
    ''' <summary>
    ''' Shares the value 1 with kOrigemLogoff, so the two origins cannot be told apart by value.
    ''' </summary>
    Public Const kOrigemConfiguracoes As Integer = 1

    'Para mascarar no app de Permissões
    Public Const ORIGEM_BOTAO As Integer = 0

    ' Constantes utilizadas para mapeamento dos frames de opção
    Public Const kOpcaoDiaria As Integer = 1
    Public Const kOpcaoMensal As Integer = 2
    Public Const kOpcaoPeriodo As Integer = 3

    Public Const kOrigemFrmNormal As Integer = 0
    Public Const kOrigemFrmFichaCaixa As Integer = 1
    Public Const kOrigemFrmVendaDireta As Integer = 2
    Public Const kOrigemFrmClientes As Integer = 4
    Public Const kOrigemFrmDelivery As Integer = 5
    Public Const kOrigemFrmCCorrente As Integer = 6

#End Region

#Region "CONSTANTES ACAO"
#End Region

#Region "CONSTANTES PAGINA"
#End Region

#Region "CONSTANTES GARÇOM/CAIXA/OPERADOR"
    Public Const MAIOR_ID_CONTA As Integer = 100000
    Public Const LIMITE_ID_CLIENTE As Integer = 200000
    ''' <summary>
    ''' One below MAIOR_ID_CONTA, and LIMITE_ID_CLIENTE is twice MAIOR_ID_CONTA.
    ''' </summary>
    Public Const LIMITE_CONTA_NORMAL As Integer = 99999
    Public Const TAM_CAMPO_COD_CLIENTE As Integer = 13

    Public Const MAX_TAM_COD_GARCOM As Integer = 4
    Public Const MAX_ITENS_CAIXA As Integer = 20
#End Region

#Region "CONSTANTES DE GRUPOS"
#End Region

#Region "CONSTANTES DE LOCAIS"
#End Region

#Region "ENUM PARA OPÇÃO DE ATIVIDADE AlterarAntesCupom,DescontoAntesCupom"

    ''' <summary>
    ''' Nine members, numbered 0 to 8, in the same order as the first nine enAtividade members.
    ''' </summary>
    Public Enum AtivCmd
        AlterarAntesCupom
        AlterarDepoisCupom
        ExcluirAntesCupom
        ExcluirDepoisCupom
        TransferirConta
        TransferirItem
        ImprimirCupom
        EncerrarConta
        EncerrarContaSemCupom
    End Enum

    Public Const kImgCtaFechada As String = "fechada"
    Public Const kImgCtaAberta As String = "aberta"
    Public Const kImgCtaOperacao As String = "operacao"
    Public Const kImgCtaImpressa As String = "impressa"
    Public Const kImgCtaImprOper As String = "impressa2"
    Public Const kImgCtaEmAlerta As String = "alerta"
    Public Const kImgCtaImprCupom As String = "imprimir"

    ''' <summary>
    ''' Member names equal the kImgCta strings above, so ToString() on a member yields the image
    ''' key: StatusCta.impressa2 gives "impressa2". The numeric order differs from the order of the
    ''' constants, since imprimir comes before alerta here.
    ''' </summary>
    Public Enum StatusCta
        fechada
        aberta
        operacao
        impressa
        impressa2
        imprimir
        alerta
    End Enum

    ''' <summary>
    ''' Each begins and ends with a backslash, so it fits between a base folder without a trailing
    ''' separator and a file name.
    ''' </summary>
    Public Const kPastaImgCmd As String = "\imgCmd\"
    Public Const kPastaImgPrd As String = "\imgProd\"
    Public Const kPastaImgGar As String = "\imgGarc\"

    ''' <summary>
    ''' Numbered 0 to 3. xInsert and xUpdate also fix the EMatriz positions.
    ''' </summary>
    Public Const xInsert As Integer = 0
    Public Const xUpdate As Integer = 1
    Public Const xDelete As Integer = 2
    Public Const xReport As Integer = 3

    Public Enum TipoImagem
        xTodas
        xProdutos
        xContas
        xGarcons
    End Enum

#End Region

#Region "CONSTANTES DE PERMISSOES E CONFIGURACOES"
    ''' <summary>
    ''' Equals AtivCmd.EncerrarContaSemCupom (8); used as an array upper bound it gives nine slots,
    ''' one per AtivCmd member.
    ''' </summary>
    Public Const kDimArrayPermAtv As Integer = 8
#End Region

#Region "CONSTANTE TIPO ENVIO PEDIDO"

    Public Enum enOndeEnviarPedido
        Impressora
        Monitor
        Ambos
    End Enum

#End Region

End Module

Module m_Inicial

#Region "VARIAVEIS DE AMBIENTE"
    ''' <summary>
    ''' Stays Nothing until Main assigns it.
    ''' </summary>
    Public gsPastaTrabalho As String
    Public gsPastaBancoDados As String
    Public gsStringConexao As String
    Public gsStrConexaoPedidos As String

    ' atribui as variáveis para Idioma
    Public gs_language As String = "pt-BR"

    ''' <summary>
    ''' Evaluated when the module is first used, so it holds that day's date rather than the date of
    ''' each later read.
    ''' </summary>
    Public gDataLimiteLic As Date = Today
    Public gbLicencaVencida As Boolean = False
    Public gbLiberarWidthForm As Boolean = False
    Public gbPrintModovb6 As Boolean = False

    Public gidComputador As Integer = 1
    Public gidUsuario As Integer = 1
    Public gidPapel As Integer = 1
    Public gidNivel As Integer = 0
    Public gsNomeUsuario As String = "admin"
    Public gsLoginUser As String = "admin"
    Public gidGarcom As Integer = 0

    Public gsNomeEmpresa As String = String.Empty
    Public gsNomeFantasia As String = String.Empty

    ''' <summary>
    ''' Holds the unformatted pattern until AtribuiHelpFile stores the full path of the language's
    ''' help file.
    ''' </summary>
    Public gsHelpFile As String = "Comanda-{0}.chm"

#End Region

    ''' <summary>
    ''' gs_language takes the current UI culture here, which replaces the "pt-BR" default.
    ''' </summary>
    Sub Main()
        gsPastaTrabalho = PASTA_TRABALHO
        ' Onde não há letras de unidade (Mono no Linux) a pasta de trabalho fica na pasta de dados do usuário.
        If Path.VolumeSeparatorChar = Path.DirectorySeparatorChar Then
            ' On Windows, VolumeSeparatorChar is ':' and differs from '\', so the fixed folder is
            ' kept there.
            gsPastaTrabalho = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Comanda")
        End If

        gs_language = Cultura.GetCurrentUICulture()

    End Sub

    ''' <summary>
    ''' Shows the name on its own line after a blank line (vbNewLine then vbLf). No is the default
    ''' button, so pressing Enter declines.
    ''' </summary>
    Public Function MensagemExclusao(ByVal nome As String) As DialogResult

        Dim response As DialogResult

        response = MessageBox.Show(My.Resources.ALL_MSG_DESEJA_EXCLUIR & vbNewLine & vbLf & nome, _
                                   My.Resources.ALL_TIT_EXCLUSAO, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        Return response

    End Function

    Public Sub LerDadosConexaoDB()
        Dim iInstalado As Boolean

#Region "Novas Configs - Ler se já houve novas pastas"
        ' CBool on the stored text: "0", which is also the default when the key is absent, means
        ' the old folder has not been migrated yet.
        Dim AuxNovaPasta As Boolean = CBool(AppConfigTrab.LerAppConfig(kRegSecaoDB, KEY_NOVA_PASTA, "0", True, ""))
        If Not AuxNovaPasta Then
            ' An earlier installation is detected only by ARQUIVO_EXE1_CONFIG in the old folder
            ' under program files; without that file nothing is moved.
            Dim AuxPastaOld As String = Oper_Diversas.AddPath(Ambiente.PastaArquivoProgramas(), PASTA_TRABALHO_OLD)
            Dim xtemp As String = Oper_Diversas.AddPath(AuxPastaOld, ARQUIVO_EXE1_CONFIG)
            If File.Exists(xtemp) Then
                ImplantaNovaPastaTrabalho(AuxPastaOld)
            End If
        End If
#End Region

        Dim objReg As New DadosConexao

#Region "Novas Configs- Copia AppConfig.xml para a pasta do trabalho"
        ' A saved MDIParent1 width serves as the marker. While it is unset ("0"), the AppConfig
        ' file is copied into the working folder when it is not there yet; the width is saved only
        ' once the window was moved or resized, so an existing copy (with "instalado") is kept.
        Dim AuxIndefinido As Boolean = CBool(AppConfigTrab.LerAppConfig(CHV_CONFIG_FORM, "MDIParent1.Width", "0", True, ""))
        If Not AuxIndefinido Then objReg.CopiaArqAppConf(gsPastaTrabalho, False)
#End Region

        iInstalado = CBool(AppConfigTrab.LerAppConfig(kRegSecaoDB, kKeyDBImplantado, "0", True, ""))

        If AppConfigTrab.LerAppConfig(kSecaoAppSettings, kKeyNovaInst, "1", False, "") = "1" Then
            ' Registry values are copied only when the database is marked installed and the
            ' working folder holds ARQUIVO_EXE1_CONFIG. The flag below is saved either way, so the
            ' copy is tried only on the first run.
            If iInstalado AndAlso File.Exists(Oper_Diversas.AddPath(gsPastaTrabalho, ARQUIVO_EXE1_CONFIG)) Then
                Dim xReg As New RegistroAplicativo
                xReg.CopiaRegistrosAppConfig(False)
            End If

            ' Ao recuperar os parametros ja grava o flag para não acessar mais o registry
            AppConfigTrab.SalvaAppConfig(kSecaoAppSettings, kKeyNovaInst, "0", False, "")
        End If

        With objReg
            ' Connection data is loaded last, after any migration and AppConfig copy, and the
            ' database folder is then published globally.
            .DadosConexao()
            gsPastaBancoDados = .Pasta_BancoDados
        End With

        objReg = Nothing
    End Sub

    ''' <summary>
    ''' Moves the program's files from PastaOrigem through AjustePastaApp, then records the
    ''' destination folders and the nova_pasta flag so that LerDadosConexaoDB does not migrate
    ''' again.
    ''' </summary>
    Public Sub ImplantaNovaPastaTrabalho(ByVal PastaOrigem As String)
        Dim objNewAppPath As New AjustePastaApp

        ' Id_Aplicativo (Constante)
        objNewAppPath.Id_Aplicativo = Constantes.kId_Aplicativo
        objNewAppPath.PastaOrigem = PastaOrigem

        objNewAppPath.TransfereNovaPasta()

        Dim PastaDestino As String = objNewAppPath.PastaDestino

        ' The two DoEvents calls let pending window messages run before the settings are written.
        My.Application.DoEvents()
        My.Application.DoEvents()

        ' The literal section and keys equal kRegSecaoDB, kKeyPathBco, kKeyPathPedidos and
        ' KEY_NOVA_PASTA. The order folder is always the "Pedidos" subfolder of the destination,
        ' so C:\Dados gives C:\Dados\Pedidos.
        AppConfigTrab.SalvaAppConfig("DataBase", "pastabanco", PastaDestino, True, "")
        AppConfigTrab.SalvaAppConfig("DataBase", "pastapedidos", PastaDestino & "\Pedidos", True, "")
        AppConfigTrab.SalvaAppConfig("DataBase", "nova_pasta", "1", True, "")
        SalvaRegistroWindows("Pedidos", PastaDestino & "\Pedidos")
    End Sub

    ''' <summary>
    ''' Writes one string under HKEY_CURRENT_USER. The subkey path ends with sKey and the value name
    ''' is also sKey, so "Pedidos" lands as value "Pedidos" in subkey ...\DataBase\Pedidos. A
    ''' failing statement is skipped and nothing is reported.
    ''' </summary>
    Private Sub SalvaRegistroWindows(ByVal sKey As String, ByVal sValue As String)
        On Error Resume Next
        Dim chave As String = "SOFTWARE\BRADAFEN Aplicativos\Interface Comanda\" & kRegSecaoDB & "\" & sKey

        Dim regkey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(chave)
        regkey.SetValue(sKey, sValue)
        regkey.Close()
    End Sub

    ''' <summary>
    ''' Copies only when the destination is absent, so an existing file is never replaced. Any
    ''' exception, such as a missing source, is swallowed and the caller gets no signal.
    ''' </summary>
    Public Sub TransfereArquivo(ByVal fileorigem As String, ByVal filedestino As String)
        Try
            If Not File.Exists(filedestino) Then
                File.Copy(fileorigem, filedestino)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Centres Child within Parent's outer size, then lifts it 50 pixels: a parent of 800x600 and a
    ''' child of 400x300 give X 200 and Y 150-50 = 100. A child larger than the parent gets negative
    ''' coordinates, and a minimized parent leaves the child where it is.
    ''' </summary>
    Public Sub CentraFormulario(ByVal Child As Form, ByVal Parent As Form)
        If Parent.WindowState = FormWindowState.Normal OrElse Parent.WindowState = FormWindowState.Maximized Then
            Dim w As Integer
            Dim T As Integer

            T = (Parent.Height - Child.Height) \ 2
            w = (Parent.Width - Child.Width) \ 2

            ' Ajuste centralização 
            T -= 50
            Child.Location = New Point(w, T)
        End If
    End Sub

    ''' <summary>
    ''' Writes to the status label of the default MDIParent1 instance. If the label is missing, the
    ''' error is skipped and nothing is shown.
    ''' </summary>
    Public Sub MensStatusBar(ByVal Mensagem As String)
        On Error Resume Next

        MDIParent1.StatusStrip.Items("ToolStripStatusLabel").Text = Mensagem

    End Sub

End Module
