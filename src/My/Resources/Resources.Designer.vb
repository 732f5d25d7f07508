Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Comanda.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property A01_SHORTCUT_DESKTOP() As String
            Get
                Return ResourceManager.GetString("A01_SHORTCUT_DESKTOP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property A02_NAO_FOI_POSSIVEL_CRIAR_ATALHO() As String
            Get
                Return ResourceManager.GetString("A02_NAO_FOI_POSSIVEL_CRIAR_ATALHO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property A03_MSG_ERROR_CRIAR_ATALHO() As String
            Get
                Return ResourceManager.GetString("A03_MSG_ERROR_CRIAR_ATALHO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property A03_TIT_ATALHO_APLICATIVO() As String
            Get
                Return ResourceManager.GetString("A03_TIT_ATALHO_APLICATIVO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Aceitar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Aceitar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AddNew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AddNew", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Administracao() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Administracao", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Administração2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Administração2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ALL_COL_LISTVIEW_CPF() As String
            Get
                Return ResourceManager.GetString("ALL_COL_LISTVIEW_CPF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_COL_LISTVIEW_PRECOVENDA() As String
            Get
                Return ResourceManager.GetString("ALL_COL_LISTVIEW_PRECOVENDA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_COL_LISTVIEW_TELEFONE() As String
            Get
                Return ResourceManager.GetString("ALL_COL_LISTVIEW_TELEFONE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_COL_LISTVIEW_UNID() As String
            Get
                Return ResourceManager.GetString("ALL_COL_LISTVIEW_UNID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_MAXIMIZA_LISTA_ABAIXO() As String
            Get
                Return ResourceManager.GetString("ALL_MAXIMIZA_LISTA_ABAIXO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_MINIMIZA_LISTA_ABAIXO() As String
            Get
                Return ResourceManager.GetString("ALL_MINIMIZA_LISTA_ABAIXO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_MSG_CLIENTE_NAO_EXISTE() As String
            Get
                Return ResourceManager.GetString("ALL_MSG_CLIENTE_NAO_EXISTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_MSG_CONF_RELAT_40COL() As String
            Get
                Return ResourceManager.GetString("ALL_MSG_CONF_RELAT_40COL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_MSG_DATA_INVALIDA() As String
            Get
                Return ResourceManager.GetString("ALL_MSG_DATA_INVALIDA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_MSG_DESEJA_EXCLUIR() As String
            Get
                Return ResourceManager.GetString("ALL_MSG_DESEJA_EXCLUIR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_MSG_DESEJA_SALVAR() As String
            Get
                Return ResourceManager.GetString("ALL_MSG_DESEJA_SALVAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_MSG_HORA_INCORRETA() As String
            Get
                Return ResourceManager.GetString("ALL_MSG_HORA_INCORRETA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_MSG_SELECIONE_ARQUIVO() As String
            Get
                Return ResourceManager.GetString("ALL_MSG_SELECIONE_ARQUIVO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_REL_TIT_CONFIRME_IMPRESSAO() As String
            Get
                Return ResourceManager.GetString("ALL_REL_TIT_CONFIRME_IMPRESSAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_ADM_PRINCIPAL() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_ADM_PRINCIPAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_CLIENTE() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_CLIENTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_CODIGO() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_CODIGO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_CODIGO_DA_CONTA() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_CODIGO_DA_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_CONF_RELAT_40COL() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_CONF_RELAT_40COL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_CONSULTA_CLIENTES() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_CONSULTA_CLIENTES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_CONSULTA_CONTA() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_CONSULTA_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_CONSULTA_GARCOM() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_CONSULTA_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_CONSULTA_PRODUTOS() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_CONSULTA_PRODUTOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_CONTA() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_CONTROLE() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_CONTROLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_DADO_INVALIDO() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_DADO_INVALIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_DATA() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_DATA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_DESATIVADO() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_DESATIVADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_DESCRICAO() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_DESCRICAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_ERRO() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_ERRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_EXCLUSAO() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_EXCLUSAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_FUNCAO() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_FUNCAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_GRUPO() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_GRUPO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_HORA() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_HORA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_NOME() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_NOME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_QUANTIDADE() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_QUANTIDADE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_SALVA_ALTERACAO() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_SALVA_ALTERACAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_TOTAL() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_TOTAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_VALE_TROCO() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_VALE_TROCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALL_TIT_VALOR() As String
            Get
                Return ResourceManager.GetString("ALL_TIT_VALOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AlteraSenha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AlteraSenha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AlteraSenha_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("AlteraSenha_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property AplicativoAuxiliar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AplicativoAuxiliar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Atualizacao() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Atualizacao", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AtualizaSaldoCC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AtualizaSaldoCC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Backup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Backup", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Backup_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Backup_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Busca() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Busca", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BuscaAjuda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BuscaAjuda", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ButtonOk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ButtonOk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C01_SEMCONEXAODB_1() As String
            Get
                Return ResourceManager.GetString("C01_SEMCONEXAODB_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C01_SEMCONEXAODB_2() As String
            Get
                Return ResourceManager.GetString("C01_SEMCONEXAODB_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C01_SEMCONEXAODB_3() As String
            Get
                Return ResourceManager.GetString("C01_SEMCONEXAODB_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C02_MSG_BACKUP_AGENDADO_SUCESSO() As String
            Get
                Return ResourceManager.GetString("C02_MSG_BACKUP_AGENDADO_SUCESSO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C02_TIT_BACKUP_AGENDADO() As String
            Get
                Return ResourceManager.GetString("C02_TIT_BACKUP_AGENDADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C03_COL_LISTVIEW_ITEM() As String
            Get
                Return ResourceManager.GetString("C03_COL_LISTVIEW_ITEM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C03_COL_LISTVIEW_QT() As String
            Get
                Return ResourceManager.GetString("C03_COL_LISTVIEW_QT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C03_COL_LISTVIEW_TXSERV() As String
            Get
                Return ResourceManager.GetString("C03_COL_LISTVIEW_TXSERV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C03_COL_LISTVIEW_UN() As String
            Get
                Return ResourceManager.GetString("C03_COL_LISTVIEW_UN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C04_MSG_ARQ_CONFIG_NAO_ENCONTRADO() As String
            Get
                Return ResourceManager.GetString("C04_MSG_ARQ_CONFIG_NAO_ENCONTRADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C04_MSG_SEC_ARQ_CONFIG_NAO_EXISTE() As String
            Get
                Return ResourceManager.GetString("C04_MSG_SEC_ARQ_CONFIG_NAO_EXISTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C04_TABELA_ACUMULADO_NO_CAIXA() As String
            Get
                Return ResourceManager.GetString("C04_TABELA_ACUMULADO_NO_CAIXA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C04_TABELA_COMANDAS_ABERTAS() As String
            Get
                Return ResourceManager.GetString("C04_TABELA_COMANDAS_ABERTAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C04_TABELA_COMANDAS_ENCERRADAS() As String
            Get
                Return ResourceManager.GetString("C04_TABELA_COMANDAS_ENCERRADAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C04_TABELA_DE_FATURAMENTO() As String
            Get
                Return ResourceManager.GetString("C04_TABELA_DE_FATURAMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C04_TABELA_TAXA_DE_SERVIÇO() As String
            Get
                Return ResourceManager.GetString("C04_TABELA_TAXA_DE_SERVIÇO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C05_MSG_BANCO_MATRIZ_NAO_ENCONTRADO() As String
            Get
                Return ResourceManager.GetString("C05_MSG_BANCO_MATRIZ_NAO_ENCONTRADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C05_MSG_CRIAR_MANUALMENTE_PASTA() As String
            Get
                Return ResourceManager.GetString("C05_MSG_CRIAR_MANUALMENTE_PASTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C05_MSG_DB_IMPLANTADO() As String
            Get
                Return ResourceManager.GetString("C05_MSG_DB_IMPLANTADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C05_MSG_DB_JA_IMPLANTADO() As String
            Get
                Return ResourceManager.GetString("C05_MSG_DB_JA_IMPLANTADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C05_MSG_NAO_FOI_POSSIVEL_IMPLANTAR_DB() As String
            Get
                Return ResourceManager.GetString("C05_MSG_NAO_FOI_POSSIVEL_IMPLANTAR_DB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C05_MSG_NAO_POSSIVEL_CRIAR_PASTA() As String
            Get
                Return ResourceManager.GetString("C05_MSG_NAO_POSSIVEL_CRIAR_PASTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C05_STR_USUARIO_WINDOWS() As String
            Get
                Return ResourceManager.GetString("C05_STR_USUARIO_WINDOWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C05_TIT_BANCO_MATRIZ() As String
            Get
                Return ResourceManager.GetString("C05_TIT_BANCO_MATRIZ", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C05_TIT_IMPLANTA_BANCO_DADOS() As String
            Get
                Return ResourceManager.GetString("C05_TIT_IMPLANTA_BANCO_DADOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_MSG_ARQ_COPIA_NAO_LOCALIZADO() As String
            Get
                Return ResourceManager.GetString("C06_MSG_ARQ_COPIA_NAO_LOCALIZADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_MSG_ARQUIVO_JA_EXISTE() As String
            Get
                Return ResourceManager.GetString("C06_MSG_ARQUIVO_JA_EXISTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_MSG_ARQUIVO_NAO_ENCONTRADO() As String
            Get
                Return ResourceManager.GetString("C06_MSG_ARQUIVO_NAO_ENCONTRADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_MSG_DB_JA_EXISTE_VOU_RENOMEAR() As String
            Get
                Return ResourceManager.GetString("C06_MSG_DB_JA_EXISTE_VOU_RENOMEAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_MSG_DB_NAO_E_ACCESS() As String
            Get
                Return ResourceManager.GetString("C06_MSG_DB_NAO_E_ACCESS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_MSG_ERRO_NOME_CAMINHO() As String
            Get
                Return ResourceManager.GetString("C06_MSG_ERRO_NOME_CAMINHO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_MSG_ERRO_RENOMEAR_DB() As String
            Get
                Return ResourceManager.GetString("C06_MSG_ERRO_RENOMEAR_DB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_MSG_NAO_FOI_POSSIVEL_RESTAURAR() As String
            Get
                Return ResourceManager.GetString("C06_MSG_NAO_FOI_POSSIVEL_RESTAURAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_MSG_NAO_POSSIVEL_RESTAURAR_DB_SELECIONADO() As String
            Get
                Return ResourceManager.GetString("C06_MSG_NAO_POSSIVEL_RESTAURAR_DB_SELECIONADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_MSG_PASTA_NAO_EXISTE() As String
            Get
                Return ResourceManager.GetString("C06_MSG_PASTA_NAO_EXISTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_TIT_BANCO_INVALIDO() As String
            Get
                Return ResourceManager.GetString("C06_TIT_BANCO_INVALIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C06_TIT_ERRO_RESTAURACAO() As String
            Get
                Return ResourceManager.GetString("C06_TIT_ERRO_RESTAURACAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C07_MSG_DESEJA_APAGAR_ARQ_BACKUP() As String
            Get
                Return ResourceManager.GetString("C07_MSG_DESEJA_APAGAR_ARQ_BACKUP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C07_MSG_NAO_POSSIVEL_REPARAR_COMPACTAR() As String
            Get
                Return ResourceManager.GetString("C07_MSG_NAO_POSSIVEL_REPARAR_COMPACTAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C07_MSG_REPAIR_BEM_SUCEDIDA() As String
            Get
                Return ResourceManager.GetString("C07_MSG_REPAIR_BEM_SUCEDIDA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C07_TIT_REPAIR_BEM_SUCEDIDA() As String
            Get
                Return ResourceManager.GetString("C07_TIT_REPAIR_BEM_SUCEDIDA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property C08_TIT_EXCLUIDO() As String
            Get
                Return ResourceManager.GetString("C08_TIT_EXCLUIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CadastroDeClientes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CadastroDeClientes", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CadastroGrupos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CadastroGrupos", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CadastroLocais() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CadastroLocais", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CadastroObsPedidos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CadastroObsPedidos", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CadastroPapeis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CadastroPapeis", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Caixa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Caixa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Caixa_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Caixa_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Calculadora() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Calculadora", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Calendario_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Calendario_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Cancela() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cancela", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cancelar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cancelar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Clientes_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Clientes_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Colar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Colar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Comanda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Comanda", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Comanda_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Comanda_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ComandaGarcom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ComandaGarcom", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Computadores() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Computadores", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Comunicacao() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Comunicacao", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Configuracao_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Configuracao_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Configuracoes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Configuracoes", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Consulta_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Consulta_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Conta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Conta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Conta_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Conta_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ContaCorrente() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ContaCorrente", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ContaDesativada() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ContaDesativada", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Contas() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Contas", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Contas_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Contas_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ContasCorrente_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ContasCorrente_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Conteudo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Conteudo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Contribuinte() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Contribuinte", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Contribuinte_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Contribuinte_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Copiar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Copiar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DadosConexao() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DadosConexao", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DataBase_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("DataBase_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Desativadas_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Desativadas_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Dinheiro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dinheiro", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dispositivo_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Dispositivo_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Dispositivos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dispositivos", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Encerramento_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Encerramento_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property F01_SOBREAPLICATIVO() As String
            Get
                Return ResourceManager.GetString("F01_SOBREAPLICATIVO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F01_VERSAOCONTROLE() As String
            Get
                Return ResourceManager.GetString("F01_VERSAOCONTROLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_AVISOVENCLIC_1() As String
            Get
                Return ResourceManager.GetString("F02_AVISOVENCLIC_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_AVISOVENCLIC_2() As String
            Get
                Return ResourceManager.GetString("F02_AVISOVENCLIC_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_AVISOVENCLIC_3() As String
            Get
                Return ResourceManager.GetString("F02_AVISOVENCLIC_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_AVISOVENCLIC_4() As String
            Get
                Return ResourceManager.GetString("F02_AVISOVENCLIC_4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_CANCELAR() As String
            Get
                Return ResourceManager.GetString("F02_CANCELAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_CONF_ATUALIZACAO() As String
            Get
                Return ResourceManager.GetString("F02_CONF_ATUALIZACAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_EXISTEFORMABERTO_1() As String
            Get
                Return ResourceManager.GetString("F02_EXISTEFORMABERTO_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_EXISTEFORMABERTO_2() As String
            Get
                Return ResourceManager.GetString("F02_EXISTEFORMABERTO_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_MANUT_SALDOESTOQUE() As String
            Get
                Return ResourceManager.GetString("F02_MANUT_SALDOESTOQUE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_MANUT_TABCOMPUTADORES() As String
            Get
                Return ResourceManager.GetString("F02_MANUT_TABCOMPUTADORES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_MANUT_TABUNIDMEDIDAS() As String
            Get
                Return ResourceManager.GetString("F02_MANUT_TABUNIDMEDIDAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_MSG_CONFREPARADB() As String
            Get
                Return ResourceManager.GetString("F02_MSG_CONFREPARADB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_MSG_PERMISSAOREPARADB() As String
            Get
                Return ResourceManager.GetString("F02_MSG_PERMISSAOREPARADB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_MSG_REPARADBSTBAR() As String
            Get
                Return ResourceManager.GetString("F02_MSG_REPARADBSTBAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_NAOABRIUBANCODADOS() As String
            Get
                Return ResourceManager.GetString("F02_NAOABRIUBANCODADOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_NOTFINDFILEHELP() As String
            Get
                Return ResourceManager.GetString("F02_NOTFINDFILEHELP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_TIT_CONF_ATUALIZACAO() As String
            Get
                Return ResourceManager.GetString("F02_TIT_CONF_ATUALIZACAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_TIT_CONF_REPARA_DB() As String
            Get
                Return ResourceManager.GetString("F02_TIT_CONF_REPARA_DB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_TIT_DADOSLICENCA() As String
            Get
                Return ResourceManager.GetString("F02_TIT_DADOSLICENCA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_TIT_EXISTEFORMABERTO() As String
            Get
                Return ResourceManager.GetString("F02_TIT_EXISTEFORMABERTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_TIT_PERMISAOREPARADB() As String
            Get
                Return ResourceManager.GetString("F02_TIT_PERMISAOREPARADB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F02_TIT_VENCLICENCA() As String
            Get
                Return ResourceManager.GetString("F02_TIT_VENCLICENCA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F03_DESCR_SELEC_PASTA() As String
            Get
                Return ResourceManager.GetString("F03_DESCR_SELEC_PASTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F04_MSG_SENHAALTERADA() As String
            Get
                Return ResourceManager.GetString("F04_MSG_SENHAALTERADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F04_MSG_SENHANAOCONFERE() As String
            Get
                Return ResourceManager.GetString("F04_MSG_SENHANAOCONFERE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F04_MSG_SENHAS_DIFERENTES() As String
            Get
                Return ResourceManager.GetString("F04_MSG_SENHAS_DIFERENTES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F04_MSG_TAMANHO_SENHA() As String
            Get
                Return ResourceManager.GetString("F04_MSG_TAMANHO_SENHA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F04_TIT_SENHAALTERADA() As String
            Get
                Return ResourceManager.GetString("F04_TIT_SENHAALTERADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F04_TIT_SENHANAOCONFERE() As String
            Get
                Return ResourceManager.GetString("F04_TIT_SENHANAOCONFERE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F04_TIT_SENHAS_DIFERENTES() As String
            Get
                Return ResourceManager.GetString("F04_TIT_SENHAS_DIFERENTES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F04_TIT_TAMANHO_SENHA() As String
            Get
                Return ResourceManager.GetString("F04_TIT_TAMANHO_SENHA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_MSG_APLIC_LICENCIADO_ATE() As String
            Get
                Return ResourceManager.GetString("F05_MSG_APLIC_LICENCIADO_ATE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_MSG_APLIC_LICENCIADO_ESTE() As String
            Get
                Return ResourceManager.GetString("F05_MSG_APLIC_LICENCIADO_ESTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_MSG_APLIC_LICENCIADO_REDE() As String
            Get
                Return ResourceManager.GetString("F05_MSG_APLIC_LICENCIADO_REDE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_MSG_CHV_REG_DESATUALIZADA() As String
            Get
                Return ResourceManager.GetString("F05_MSG_CHV_REG_DESATUALIZADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_MSG_CHV_REG_NAO_CONFERE() As String
            Get
                Return ResourceManager.GetString("F05_MSG_CHV_REG_NAO_CONFERE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_MSG_GERE_CHV_ENVIAR() As String
            Get
                Return ResourceManager.GetString("F05_MSG_GERE_CHV_ENVIAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_MSG_INF_NOME_LICENC() As String
            Get
                Return ResourceManager.GetString("F05_MSG_INF_NOME_LICENC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_MSG_INFORM_CHV_REGISTRO() As String
            Get
                Return ResourceManager.GetString("F05_MSG_INFORM_CHV_REGISTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_MSG_PRAZODEMOPRORROG() As String
            Get
                Return ResourceManager.GetString("F05_MSG_PRAZODEMOPRORROG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_TIT_APLIC_LICENCIADO_ESTE() As String
            Get
                Return ResourceManager.GetString("F05_TIT_APLIC_LICENCIADO_ESTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_TIT_APLIC_LICENCIADO_REDE() As String
            Get
                Return ResourceManager.GetString("F05_TIT_APLIC_LICENCIADO_REDE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_TIT_CHAVE_REGISTRO() As String
            Get
                Return ResourceManager.GetString("F05_TIT_CHAVE_REGISTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_TIT_GERE_CHV_ENVIAR() As String
            Get
                Return ResourceManager.GetString("F05_TIT_GERE_CHV_ENVIAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_TIT_INF_NOME_LICENC() As String
            Get
                Return ResourceManager.GetString("F05_TIT_INF_NOME_LICENC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_TIT_PRAZODEMOPRORROG() As String
            Get
                Return ResourceManager.GetString("F05_TIT_PRAZODEMOPRORROG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F05_TIT_VERSAO() As String
            Get
                Return ResourceManager.GetString("F05_TIT_VERSAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_MSG_BACKUP_SUCESSO() As String
            Get
                Return ResourceManager.GetString("F06_MSG_BACKUP_SUCESSO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_MSG_DIREITO_ADMINISTRADOR() As String
            Get
                Return ResourceManager.GetString("F06_MSG_DIREITO_ADMINISTRADOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_MSG_ESPEC_ARQ_BACKUP() As String
            Get
                Return ResourceManager.GetString("F06_MSG_ESPEC_ARQ_BACKUP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_MSG_ESPEC_ARQ_RESTAURAR() As String
            Get
                Return ResourceManager.GetString("F06_MSG_ESPEC_ARQ_RESTAURAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_MSG_NECESS_NOME_DATABASE() As String
            Get
                Return ResourceManager.GetString("F06_MSG_NECESS_NOME_DATABASE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_MSG_RESTORE_SUCESSO() As String
            Get
                Return ResourceManager.GetString("F06_MSG_RESTORE_SUCESSO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_TIT_AVISO() As String
            Get
                Return ResourceManager.GetString("F06_TIT_AVISO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_TIT_BACKUP() As String
            Get
                Return ResourceManager.GetString("F06_TIT_BACKUP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_TIT_RESTAURACAO() As String
            Get
                Return ResourceManager.GetString("F06_TIT_RESTAURACAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_TIT_RESTAURAR() As String
            Get
                Return ResourceManager.GetString("F06_TIT_RESTAURAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_TIT_SELEC_BACKUP() As String
            Get
                Return ResourceManager.GetString("F06_TIT_SELEC_BACKUP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F06_TIT_SELEC_DIRETORIO() As String
            Get
                Return ResourceManager.GetString("F06_TIT_SELEC_DIRETORIO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_MSG_DADOS_INVALIDOS() As String
            Get
                Return ResourceManager.GetString("F07_MSG_DADOS_INVALIDOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_MSG_DADOS_SALVO() As String
            Get
                Return ResourceManager.GetString("F07_MSG_DADOS_SALVO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_MSG_FALHA_CONEXAO() As String
            Get
                Return ResourceManager.GetString("F07_MSG_FALHA_CONEXAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_MSG_LIMPARCAIXA() As String
            Get
                Return ResourceManager.GetString("F07_MSG_LIMPARCAIXA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_MSG_NOME_DB_ERRO() As String
            Get
                Return ResourceManager.GetString("F07_MSG_NOME_DB_ERRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_MSG_NOME_DB_INVALIDO() As String
            Get
                Return ResourceManager.GetString("F07_MSG_NOME_DB_INVALIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_MSG_STRCNX_ERRO_1() As String
            Get
                Return ResourceManager.GetString("F07_MSG_STRCNX_ERRO_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_MSG_STRCNX_ERRO_2() As String
            Get
                Return ResourceManager.GetString("F07_MSG_STRCNX_ERRO_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_MSG_SUCESSO_CONEXAO() As String
            Get
                Return ResourceManager.GetString("F07_MSG_SUCESSO_CONEXAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_TIT_CONEXAO() As String
            Get
                Return ResourceManager.GetString("F07_TIT_CONEXAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_TIT_DADOS_INVALIDOS() As String
            Get
                Return ResourceManager.GetString("F07_TIT_DADOS_INVALIDOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_TIT_DADOS_SALVO() As String
            Get
                Return ResourceManager.GetString("F07_TIT_DADOS_SALVO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_TIT_FALHA_CONEXAO() As String
            Get
                Return ResourceManager.GetString("F07_TIT_FALHA_CONEXAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_TIT_LIMPARCAIXA() As String
            Get
                Return ResourceManager.GetString("F07_TIT_LIMPARCAIXA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_TIT_NOME_DB_INVALIDO() As String
            Get
                Return ResourceManager.GetString("F07_TIT_NOME_DB_INVALIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F07_TIT_SELECIONE_PASTA() As String
            Get
                Return ResourceManager.GetString("F07_TIT_SELECIONE_PASTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_CNPJ_ABREV() As String
            Get
                Return ResourceManager.GetString("F08_CNPJ_ABREV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_CNPJ_INVALIDO() As String
            Get
                Return ResourceManager.GetString("F08_CNPJ_INVALIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_CNPJ_SIGNIF() As String
            Get
                Return ResourceManager.GetString("F08_CNPJ_SIGNIF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_COL_LISTVIEW_3() As String
            Get
                Return ResourceManager.GetString("F08_COL_LISTVIEW_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_CPF_ABREV() As String
            Get
                Return ResourceManager.GetString("F08_CPF_ABREV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_CPF_INVALIDO() As String
            Get
                Return ResourceManager.GetString("F08_CPF_INVALIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_CPF_SIGNIF() As String
            Get
                Return ResourceManager.GetString("F08_CPF_SIGNIF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_MSG_CODCLI_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F08_MSG_CODCLI_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_MSG_NOMECLI_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F08_MSG_NOMECLI_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_TIT_CODCLI_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F08_TIT_CODCLI_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_TIT_NOMECLI_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F08_TIT_NOMECLI_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F08_TIT_RELATORIO_CADASTRO() As String
            Get
                Return ResourceManager.GetString("F08_TIT_RELATORIO_CADASTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F09_MSG_CODIGO_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F09_MSG_CODIGO_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F09_MSG_CONF_DESATIVACAO() As String
            Get
                Return ResourceManager.GetString("F09_MSG_CONF_DESATIVACAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F09_MSG_CONTA_ABERTA() As String
            Get
                Return ResourceManager.GetString("F09_MSG_CONTA_ABERTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F09_MSG_CONTA_EM_OPERACAO() As String
            Get
                Return ResourceManager.GetString("F09_MSG_CONTA_EM_OPERACAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F09_MSG_MESA() As String
            Get
                Return ResourceManager.GetString("F09_MSG_MESA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F09_MSG_NOME_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F09_MSG_NOME_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F09_TIT_CONF_DESATIVACAO() As String
            Get
                Return ResourceManager.GetString("F09_TIT_CONF_DESATIVACAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F09_TIT_CONTA_ABERTA() As String
            Get
                Return ResourceManager.GetString("F09_TIT_CONTA_ABERTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F09_TIT_NOME_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F09_TIT_NOME_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F09_TIT_RELATORIO_CADASTRO() As String
            Get
                Return ResourceManager.GetString("F09_TIT_RELATORIO_CADASTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F10_MSG_ERROR_ID_DUPL_OU_NULO() As String
            Get
                Return ResourceManager.GetString("F10_MSG_ERROR_ID_DUPL_OU_NULO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F10_MSG_INFOR_DESCR() As String
            Get
                Return ResourceManager.GetString("F10_MSG_INFOR_DESCR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F10_MSG_INFOR_ID_DISP() As String
            Get
                Return ResourceManager.GetString("F10_MSG_INFOR_ID_DISP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F10_MSG_INFOR_NUM_ORDEM() As String
            Get
                Return ResourceManager.GetString("F10_MSG_INFOR_NUM_ORDEM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F10_MSG_SELEC_GARCOM() As String
            Get
                Return ResourceManager.GetString("F10_MSG_SELEC_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F10_TIT_COL_BLOQUEADO() As String
            Get
                Return ResourceManager.GetString("F10_TIT_COL_BLOQUEADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F10_TIT_COL_GARCOM() As String
            Get
                Return ResourceManager.GetString("F10_TIT_COL_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F10_TIT_COL_ID_DISPOS() As String
            Get
                Return ResourceManager.GetString("F10_TIT_COL_ID_DISPOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F10_TIT_COL_OPCAOGARCOM() As String
            Get
                Return ResourceManager.GetString("F10_TIT_COL_OPCAOGARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F11_MSG_CODIGO_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F11_MSG_CODIGO_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F11_MSG_NOME_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F11_MSG_NOME_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F11_MSG_PERMISSAO_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F11_MSG_PERMISSAO_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F11_MSG_SEXO_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F11_MSG_SEXO_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F11_TIT_PERMISSAO_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F11_TIT_PERMISSAO_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F11_TIT_RELATORIO_CADASTRO() As String
            Get
                Return ResourceManager.GetString("F11_TIT_RELATORIO_CADASTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F11_TIT_SEXO_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F11_TIT_SEXO_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F12_TIT_COL_DATAGRID_ICONE() As String
            Get
                Return ResourceManager.GetString("F12_TIT_COL_DATAGRID_ICONE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_COL_LISTVIEW_C_CORRENTE() As String
            Get
                Return ResourceManager.GetString("F13_COL_LISTVIEW_C_CORRENTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_COL_LISTVIEW_DESCONTO() As String
            Get
                Return ResourceManager.GetString("F13_COL_LISTVIEW_DESCONTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_COL_LISTVIEW_EXTRA_CONTA() As String
            Get
                Return ResourceManager.GetString("F13_COL_LISTVIEW_EXTRA_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_COL_LISTVIEW_RET_PARCIAL() As String
            Get
                Return ResourceManager.GetString("F13_COL_LISTVIEW_RET_PARCIAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_COL_LISTVIEW_RETIFICADOR() As String
            Get
                Return ResourceManager.GetString("F13_COL_LISTVIEW_RETIFICADOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_COL_LISTVIEW_SOMAR_CAIXA() As String
            Get
                Return ResourceManager.GetString("F13_COL_LISTVIEW_SOMAR_CAIXA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_MSG_CONF_EXTRA_CONTA_INCOMPATIVEL() As String
            Get
                Return ResourceManager.GetString("F13_MSG_CONF_EXTRA_CONTA_INCOMPATIVEL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_MSG_DESATIVAR_ITEM_DINHEIRO() As String
            Get
                Return ResourceManager.GetString("F13_MSG_DESATIVAR_ITEM_DINHEIRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_MSG_DESCR_NAO_PODE_SER_VAZIA() As String
            Get
                Return ResourceManager.GetString("F13_MSG_DESCR_NAO_PODE_SER_VAZIA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_MSG_ID_NAO_PODE_SER_MAIOR_QUE_20() As String
            Get
                Return ResourceManager.GetString("F13_MSG_ID_NAO_PODE_SER_MAIOR_QUE_20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_MSG_ID_NAO_PODE_SER_VAZIA() As String
            Get
                Return ResourceManager.GetString("F13_MSG_ID_NAO_PODE_SER_VAZIA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_MSG_NUM_ORDEM_NAO_PODE_SER_BRANCO() As String
            Get
                Return ResourceManager.GetString("F13_MSG_NUM_ORDEM_NAO_PODE_SER_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_TIT_CONFIGURACAO() As String
            Get
                Return ResourceManager.GetString("F13_TIT_CONFIGURACAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_TIT_DESATIVAR_ITEM() As String
            Get
                Return ResourceManager.GetString("F13_TIT_DESATIVAR_ITEM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F13_TIT_ORDEM() As String
            Get
                Return ResourceManager.GetString("F13_TIT_ORDEM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F14_COL_LISTVIEW_ENVIAR_RELATORIO() As String
            Get
                Return ResourceManager.GetString("F14_COL_LISTVIEW_ENVIAR_RELATORIO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F14_COL_LISTVIEW_SALTO_FINAL_REL() As String
            Get
                Return ResourceManager.GetString("F14_COL_LISTVIEW_SALTO_FINAL_REL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F14_COL_LISTVIEW_TEMPO_CANCEL_REL() As String
            Get
                Return ResourceManager.GetString("F14_COL_LISTVIEW_TEMPO_CANCEL_REL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F14_MSG_CODIGO_BRANCO() As String
            Get
                Return ResourceManager.GetString("F14_MSG_CODIGO_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F14_MSG_COMBO_ITALICO() As String
            Get
                Return ResourceManager.GetString("F14_MSG_COMBO_ITALICO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F14_MSG_COMBO_NEGRITO() As String
            Get
                Return ResourceManager.GetString("F14_MSG_COMBO_NEGRITO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F14_MSG_LOCAL_BRANCO() As String
            Get
                Return ResourceManager.GetString("F14_MSG_LOCAL_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F15_COL_LISTVIEW_OBS() As String
            Get
                Return ResourceManager.GetString("F15_COL_LISTVIEW_OBS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F15_MSG_CODIGO_BRANCO() As String
            Get
                Return ResourceManager.GetString("F15_MSG_CODIGO_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F15_MSG_DESCRICAO_BRANCO() As String
            Get
                Return ResourceManager.GetString("F15_MSG_DESCRICAO_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F16_COL_DATAGRID_NIVEL() As String
            Get
                Return ResourceManager.GetString("F16_COL_DATAGRID_NIVEL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F16_MSG_EXCLUIR_ADM_PRINC() As String
            Get
                Return ResourceManager.GetString("F16_MSG_EXCLUIR_ADM_PRINC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F16_TIT_EXCLUIR_ADM_PRINC() As String
            Get
                Return ResourceManager.GetString("F16_TIT_EXCLUIR_ADM_PRINC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F17_COL_LISTVIEW_ALIQUOTA() As String
            Get
                Return ResourceManager.GetString("F17_COL_LISTVIEW_ALIQUOTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F17_COL_LISTVIEW_CTRESTOQUE() As String
            Get
                Return ResourceManager.GetString("F17_COL_LISTVIEW_CTRESTOQUE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F17_COL_LISTVIEW_ENVIARPEDIDO() As String
            Get
                Return ResourceManager.GetString("F17_COL_LISTVIEW_ENVIARPEDIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F17_COL_LISTVIEW_OBSPEDIDO() As String
            Get
                Return ResourceManager.GetString("F17_COL_LISTVIEW_OBSPEDIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F17_COL_LISTVIEW_TAXASERV() As String
            Get
                Return ResourceManager.GetString("F17_COL_LISTVIEW_TAXASERV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F17_MSG_CODIGO_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F17_MSG_CODIGO_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F17_MSG_DESCRICAO_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F17_MSG_DESCRICAO_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F17_TIT_RELATORIO_CADASTRO() As String
            Get
                Return ResourceManager.GetString("F17_TIT_RELATORIO_CADASTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_MSG_ALT_FUNCAO_NAO_PERMITIDO() As String
            Get
                Return ResourceManager.GetString("F18_MSG_ALT_FUNCAO_NAO_PERMITIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_MSG_CODIGO_BRANCO() As String
            Get
                Return ResourceManager.GetString("F18_MSG_CODIGO_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_MSG_EXCLUSAO_DE_ADMIN() As String
            Get
                Return ResourceManager.GetString("F18_MSG_EXCLUSAO_DE_ADMIN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_MSG_EXCLUSAO_DE_USUARIO() As String
            Get
                Return ResourceManager.GetString("F18_MSG_EXCLUSAO_DE_USUARIO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_MSG_FUNCAO_BRANCO() As String
            Get
                Return ResourceManager.GetString("F18_MSG_FUNCAO_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_MSG_LOGIN_BRANCO() As String
            Get
                Return ResourceManager.GetString("F18_MSG_LOGIN_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_MSG_NIVEL_USUARIO() As String
            Get
                Return ResourceManager.GetString("F18_MSG_NIVEL_USUARIO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_MSG_NOME_BRANCO() As String
            Get
                Return ResourceManager.GetString("F18_MSG_NOME_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_MSG_SENHA_BRANCO() As String
            Get
                Return ResourceManager.GetString("F18_MSG_SENHA_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_MSG_SENHA_DIFEREM() As String
            Get
                Return ResourceManager.GetString("F18_MSG_SENHA_DIFEREM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_MSG_SO_ADM_PRINC_PODE_ALTERAR() As String
            Get
                Return ResourceManager.GetString("F18_MSG_SO_ADM_PRINC_PODE_ALTERAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_TIT_EXCLUSAO_DE_USUARIO() As String
            Get
                Return ResourceManager.GetString("F18_TIT_EXCLUSAO_DE_USUARIO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F18_TIT_SENHA() As String
            Get
                Return ResourceManager.GetString("F18_TIT_SENHA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_ADIANTAMENTO() As String
            Get
                Return ResourceManager.GetString("F20_MSG_ADIANTAMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_COD_PROD_NAO_EXISTE() As String
            Get
                Return ResourceManager.GetString("F20_MSG_COD_PROD_NAO_EXISTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_CONF_EXCLUSAO_PROD_CTA() As String
            Get
                Return ResourceManager.GetString("F20_MSG_CONF_EXCLUSAO_PROD_CTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_CONF_EXCLUSAO_PROD_SELEC() As String
            Get
                Return ResourceManager.GetString("F20_MSG_CONF_EXCLUSAO_PROD_SELEC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_CONF_TRANSF_ENTRE_CONTAS() As String
            Get
                Return ResourceManager.GetString("F20_MSG_CONF_TRANSF_ENTRE_CONTAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_CONTA_PAGA() As String
            Get
                Return ResourceManager.GetString("F20_MSG_CONTA_PAGA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_EXCLUIDO_PRODUTO() As String
            Get
                Return ResourceManager.GetString("F20_MSG_EXCLUIDO_PRODUTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_EXCLUIDOS_PROD_SELEC() As String
            Get
                Return ResourceManager.GetString("F20_MSG_EXCLUIDOS_PROD_SELEC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_INCLUINDO_PRODUTO() As String
            Get
                Return ResourceManager.GetString("F20_MSG_INCLUINDO_PRODUTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_INF_ARRASTE_E_SOLTE() As String
            Get
                Return ResourceManager.GetString("F20_MSG_INF_ARRASTE_E_SOLTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_LIQUIDO_RECEBER() As String
            Get
                Return ResourceManager.GetString("F20_MSG_LIQUIDO_RECEBER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_PEDIDOS_ENVIADOS() As String
            Get
                Return ResourceManager.GetString("F20_MSG_PEDIDOS_ENVIADOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_PERMISSAO_TRANSFERIR_ITENS() As String
            Get
                Return ResourceManager.GetString("F20_MSG_PERMISSAO_TRANSFERIR_ITENS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_PRECO() As String
            Get
                Return ResourceManager.GetString("F20_MSG_PRECO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_PRECO_PROD_NULO() As String
            Get
                Return ResourceManager.GetString("F20_MSG_PRECO_PROD_NULO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_PRODUTO_NAO_EXISTE() As String
            Get
                Return ResourceManager.GetString("F20_MSG_PRODUTO_NAO_EXISTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_QUANT_PROD_NULO() As String
            Get
                Return ResourceManager.GetString("F20_MSG_QUANT_PROD_NULO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_SALDO_ESTOQUE_INSUF() As String
            Get
                Return ResourceManager.GetString("F20_MSG_SALDO_ESTOQUE_INSUF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_SEM_PERMISSAO_ENCERRAR_CONTA() As String
            Get
                Return ResourceManager.GetString("F20_MSG_SEM_PERMISSAO_ENCERRAR_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_SEM_SALDO_ESTOQUE() As String
            Get
                Return ResourceManager.GetString("F20_MSG_SEM_SALDO_ESTOQUE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_SO_ADM_PRINC_PODE_TRANSFERIR() As String
            Get
                Return ResourceManager.GetString("F20_MSG_SO_ADM_PRINC_PODE_TRANSFERIR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_MSG_TROCO_RECEBER() As String
            Get
                Return ResourceManager.GetString("F20_MSG_TROCO_RECEBER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TIT_COD_PROD_NAO_EXISTE() As String
            Get
                Return ResourceManager.GetString("F20_TIT_COD_PROD_NAO_EXISTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TIT_ENTREGA() As String
            Get
                Return ResourceManager.GetString("F20_TIT_ENTREGA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TIT_PERMISSAO_NEGADA() As String
            Get
                Return ResourceManager.GetString("F20_TIT_PERMISSAO_NEGADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TIT_PRECO_PROD_NULO() As String
            Get
                Return ResourceManager.GetString("F20_TIT_PRECO_PROD_NULO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TIT_QUANT_PROD_NULO() As String
            Get
                Return ResourceManager.GetString("F20_TIT_QUANT_PROD_NULO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TIT_SEM_SALDO_ESTOQUE() As String
            Get
                Return ResourceManager.GetString("F20_TIT_SEM_SALDO_ESTOQUE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TIT_SENHA_ADM_PRINCIPAL() As String
            Get
                Return ResourceManager.GetString("F20_TIT_SENHA_ADM_PRINCIPAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TIT_TRANSF_ENTRE_CONTAS() As String
            Get
                Return ResourceManager.GetString("F20_TIT_TRANSF_ENTRE_CONTAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TOOLTIP_BOTAO_IMPRIMIR() As String
            Get
                Return ResourceManager.GetString("F20_TOOLTIP_BOTAO_IMPRIMIR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TOOLTIP_DATA_HORA_INCLUSAO() As String
            Get
                Return ResourceManager.GetString("F20_TOOLTIP_DATA_HORA_INCLUSAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TOOLTIP_HORA_INCLUSAO() As String
            Get
                Return ResourceManager.GetString("F20_TOOLTIP_HORA_INCLUSAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TOOLTIP_PESQ_PROD_BUTTON_1() As String
            Get
                Return ResourceManager.GetString("F20_TOOLTIP_PESQ_PROD_BUTTON_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TOOLTIP_PESQ_PROD_BUTTON_2() As String
            Get
                Return ResourceManager.GetString("F20_TOOLTIP_PESQ_PROD_BUTTON_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TOOLTIP_PESQ_PROD_TEXT_1() As String
            Get
                Return ResourceManager.GetString("F20_TOOLTIP_PESQ_PROD_TEXT_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TOOLTIP_PESQ_PROD_TEXT_2() As String
            Get
                Return ResourceManager.GetString("F20_TOOLTIP_PESQ_PROD_TEXT_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TOOLTIP_QUANTIDADE() As String
            Get
                Return ResourceManager.GetString("F20_TOOLTIP_QUANTIDADE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TOOLTIP_QUANTIDADE_E_PEDIDO() As String
            Get
                Return ResourceManager.GetString("F20_TOOLTIP_QUANTIDADE_E_PEDIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TOOLTIP_TOTAL_CONTA() As String
            Get
                Return ResourceManager.GetString("F20_TOOLTIP_TOTAL_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TOOLTIP_TOTAL_SERVICO() As String
            Get
                Return ResourceManager.GetString("F20_TOOLTIP_TOTAL_SERVICO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TXT_FORMULARIO_1() As String
            Get
                Return ResourceManager.GetString("F20_TXT_FORMULARIO_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TXT_FORMULARIO_2() As String
            Get
                Return ResourceManager.GetString("F20_TXT_FORMULARIO_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TXT_FORMULARIO_3() As String
            Get
                Return ResourceManager.GetString("F20_TXT_FORMULARIO_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TXT_NOME_GARCOM() As String
            Get
                Return ResourceManager.GetString("F20_TXT_NOME_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F20_TXT_NUMERO_CUPOM() As String
            Get
                Return ResourceManager.GetString("F20_TXT_NUMERO_CUPOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F21_CBX_MODELO_CUPOM_1() As String
            Get
                Return ResourceManager.GetString("F21_CBX_MODELO_CUPOM_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F21_CBX_MODELO_CUPOM_2() As String
            Get
                Return ResourceManager.GetString("F21_CBX_MODELO_CUPOM_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F21_CBX_MODELO_CUPOM_3() As String
            Get
                Return ResourceManager.GetString("F21_CBX_MODELO_CUPOM_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F21_MSG_AVISO_NAO_PODE_MIGRAR() As String
            Get
                Return ResourceManager.GetString("F21_MSG_AVISO_NAO_PODE_MIGRAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F21_MSG_SALVO_ALTERACAO_QC() As String
            Get
                Return ResourceManager.GetString("F21_MSG_SALVO_ALTERACAO_QC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F22_MSG_CLIENTE_NAO_CADASTRADO() As String
            Get
                Return ResourceManager.GetString("F22_MSG_CLIENTE_NAO_CADASTRADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F22_MSG_CREDITO_CC() As String
            Get
                Return ResourceManager.GetString("F22_MSG_CREDITO_CC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F22_MSG_DEBITO_CC() As String
            Get
                Return ResourceManager.GetString("F22_MSG_DEBITO_CC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F22_MSG_HISTOR_BRANCO() As String
            Get
                Return ResourceManager.GetString("F22_MSG_HISTOR_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F22_MSG_RECEBER_NO_CAIXA() As String
            Get
                Return ResourceManager.GetString("F22_MSG_RECEBER_NO_CAIXA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F22_MSG_VALOR_INVALIDO() As String
            Get
                Return ResourceManager.GetString("F22_MSG_VALOR_INVALIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F22_TIT_CREDITO() As String
            Get
                Return ResourceManager.GetString("F22_TIT_CREDITO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F22_TIT_DEBITO() As String
            Get
                Return ResourceManager.GetString("F22_TIT_DEBITO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F22_TIT_HISTOR_BRANCO() As String
            Get
                Return ResourceManager.GetString("F22_TIT_HISTOR_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F22_TIT_RECEBER_NO_CAIXA() As String
            Get
                Return ResourceManager.GetString("F22_TIT_RECEBER_NO_CAIXA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F23_MSG_ALTER_DATASET() As String
            Get
                Return ResourceManager.GetString("F23_MSG_ALTER_DATASET", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F23_MSG_NOME_CONTR_BRANCO() As String
            Get
                Return ResourceManager.GetString("F23_MSG_NOME_CONTR_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F24_HIST_DEBITO_EM_CONTA() As String
            Get
                Return ResourceManager.GetString("F24_HIST_DEBITO_EM_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F24_MSG_DEBITOS_EFETUADOS() As String
            Get
                Return ResourceManager.GetString("F24_MSG_DEBITOS_EFETUADOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F24_MSG_FALTA_INF_CLIENTE() As String
            Get
                Return ResourceManager.GetString("F24_MSG_FALTA_INF_CLIENTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F24_MSG_INF_DEB_CLIENTE() As String
            Get
                Return ResourceManager.GetString("F24_MSG_INF_DEB_CLIENTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F24_MSG_INFOR_VALOR_DEBITAR() As String
            Get
                Return ResourceManager.GetString("F24_MSG_INFOR_VALOR_DEBITAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F24_MSG_TOTAL_INFOR_MAIOR() As String
            Get
                Return ResourceManager.GetString("F24_MSG_TOTAL_INFOR_MAIOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F24_TIT_FALTA_DEBITO() As String
            Get
                Return ResourceManager.GetString("F24_TIT_FALTA_DEBITO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_CLIENTE_NAO_CADASTRADO() As String
            Get
                Return ResourceManager.GetString("F25_CLIENTE_NAO_CADASTRADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_DEBITADO_AO_CLIENTE() As String
            Get
                Return ResourceManager.GetString("F25_DEBITADO_AO_CLIENTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_AJUSTADO_VALOR() As String
            Get
                Return ResourceManager.GetString("F25_MSG_AJUSTADO_VALOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_AJUSTAR_CC_VR_CORRETO() As String
            Get
                Return ResourceManager.GetString("F25_MSG_AJUSTAR_CC_VR_CORRETO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_CC_FALTA() As String
            Get
                Return ResourceManager.GetString("F25_MSG_CC_FALTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_CONF_IMPRES_VALE_TROCO() As String
            Get
                Return ResourceManager.GetString("F25_MSG_CONF_IMPRES_VALE_TROCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_CONTA_CORRENTE_ALTERADO() As String
            Get
                Return ResourceManager.GetString("F25_MSG_CONTA_CORRENTE_ALTERADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_CONTA_ENCERRADA() As String
            Get
                Return ResourceManager.GetString("F25_MSG_CONTA_ENCERRADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_FALTA_1() As String
            Get
                Return ResourceManager.GetString("F25_MSG_FALTA_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_FALTA_DEBITAR_CONTA_CORRENTE() As String
            Get
                Return ResourceManager.GetString("F25_MSG_FALTA_DEBITAR_CONTA_CORRENTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_FALTA_INFOR_VR_REC() As String
            Get
                Return ResourceManager.GetString("F25_MSG_FALTA_INFOR_VR_REC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_PERMISSAO_TROCO() As String
            Get
                Return ResourceManager.GetString("F25_MSG_PERMISSAO_TROCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_PODE_ENCERRAR() As String
            Get
                Return ResourceManager.GetString("F25_MSG_PODE_ENCERRAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_RECEB_REGISTRADO() As String
            Get
                Return ResourceManager.GetString("F25_MSG_RECEB_REGISTRADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_SOMAR_ADIANTAMENTO() As String
            Get
                Return ResourceManager.GetString("F25_MSG_SOMAR_ADIANTAMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_TOTAL_CONTA() As String
            Get
                Return ResourceManager.GetString("F25_MSG_TOTAL_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_TOTAL_DEBITADO() As String
            Get
                Return ResourceManager.GetString("F25_MSG_TOTAL_DEBITADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_TOTAL_REC_NAO_FECHA() As String
            Get
                Return ResourceManager.GetString("F25_MSG_TOTAL_REC_NAO_FECHA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_TOTAL_RECEBIDO() As String
            Get
                Return ResourceManager.GetString("F25_MSG_TOTAL_RECEBIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_TROCO() As String
            Get
                Return ResourceManager.GetString("F25_MSG_TROCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_TROCO_1() As String
            Get
                Return ResourceManager.GetString("F25_MSG_TROCO_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_MSG_TROCO_2() As String
            Get
                Return ResourceManager.GetString("F25_MSG_TROCO_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_TIT_CAIXA() As String
            Get
                Return ResourceManager.GetString("F25_TIT_CAIXA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_TIT_CONTA_CORRENTE() As String
            Get
                Return ResourceManager.GetString("F25_TIT_CONTA_CORRENTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_TIT_CUPOM() As String
            Get
                Return ResourceManager.GetString("F25_TIT_CUPOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_TIT_ENCERRAMENTO() As String
            Get
                Return ResourceManager.GetString("F25_TIT_ENCERRAMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_TIT_GORJETA() As String
            Get
                Return ResourceManager.GetString("F25_TIT_GORJETA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_TIT_RESUMO_RECEBIMENTO() As String
            Get
                Return ResourceManager.GetString("F25_TIT_RESUMO_RECEBIMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F25_TIT_TOTAL_A_RECEBER() As String
            Get
                Return ResourceManager.GetString("F25_TIT_TOTAL_A_RECEBER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F26_MSG_CONF_EMAIL_NAO_CONFERE() As String
            Get
                Return ResourceManager.GetString("F26_MSG_CONF_EMAIL_NAO_CONFERE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F26_MSG_DADOS_ENVIADOS() As String
            Get
                Return ResourceManager.GetString("F26_MSG_DADOS_ENVIADOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F26_MSG_EMAIL_INCORRETO() As String
            Get
                Return ResourceManager.GetString("F26_MSG_EMAIL_INCORRETO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F26_MSG_FALHA_ENVIO_DADOS() As String
            Get
                Return ResourceManager.GetString("F26_MSG_FALHA_ENVIO_DADOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F26_MSG_NOME_ADQUIRENTE_BRANCO() As String
            Get
                Return ResourceManager.GetString("F26_MSG_NOME_ADQUIRENTE_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F26_TIT_DADOS_LICENCA() As String
            Get
                Return ResourceManager.GetString("F26_TIT_DADOS_LICENCA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_MSG_ERRO_FILTRO() As String
            Get
                Return ResourceManager.GetString("F27_MSG_ERRO_FILTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_MSG_EXEMPLO_FILTRO() As String
            Get
                Return ResourceManager.GetString("F27_MSG_EXEMPLO_FILTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_MSG_INFORM_FILTRO() As String
            Get
                Return ResourceManager.GetString("F27_MSG_INFORM_FILTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_ACUMULADO() As String
            Get
                Return ResourceManager.GetString("F27_TIT_ACUMULADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_COMPUTADOR() As String
            Get
                Return ResourceManager.GetString("F27_TIT_COMPUTADOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_DATA_ENCERRAMENTO() As String
            Get
                Return ResourceManager.GetString("F27_TIT_DATA_ENCERRAMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_EXPRESSAO_FILTRO() As String
            Get
                Return ResourceManager.GetString("F27_TIT_EXPRESSAO_FILTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_FILTRO_REGISTRO() As String
            Get
                Return ResourceManager.GetString("F27_TIT_FILTRO_REGISTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_NUMERO_PEDIDO() As String
            Get
                Return ResourceManager.GetString("F27_TIT_NUMERO_PEDIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_PEDIDO() As String
            Get
                Return ResourceManager.GetString("F27_TIT_PEDIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_PRIMEIRO_MOVIMENTO() As String
            Get
                Return ResourceManager.GetString("F27_TIT_PRIMEIRO_MOVIMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_PRODUTO() As String
            Get
                Return ResourceManager.GetString("F27_TIT_PRODUTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_ULTIMA_RETIRADA() As String
            Get
                Return ResourceManager.GetString("F27_TIT_ULTIMA_RETIRADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_ULTIMO_MOVIMENTO() As String
            Get
                Return ResourceManager.GetString("F27_TIT_ULTIMO_MOVIMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F27_TIT_USUARIO() As String
            Get
                Return ResourceManager.GetString("F27_TIT_USUARIO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F28_MSG_CONF_EXCL_PROD_SELEC() As String
            Get
                Return ResourceManager.GetString("F28_MSG_CONF_EXCL_PROD_SELEC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F28_MSG_PRECO_CUSTO_INVALIDO() As String
            Get
                Return ResourceManager.GetString("F28_MSG_PRECO_CUSTO_INVALIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F28_MSG_PROD_NAO_CADASTRADO() As String
            Get
                Return ResourceManager.GetString("F28_MSG_PROD_NAO_CADASTRADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F28_MSG_QUANTIDADE_INVALIDA() As String
            Get
                Return ResourceManager.GetString("F28_MSG_QUANTIDADE_INVALIDA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F28_TIT_ENTRADA() As String
            Get
                Return ResourceManager.GetString("F28_TIT_ENTRADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F28_TIT_LANC_ENTRADA_ESTOQUE() As String
            Get
                Return ResourceManager.GetString("F28_TIT_LANC_ENTRADA_ESTOQUE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F28_TIT_LANC_SAIDA_ESTOQUE() As String
            Get
                Return ResourceManager.GetString("F28_TIT_LANC_SAIDA_ESTOQUE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F28_TIT_PRECO_CUSTO() As String
            Get
                Return ResourceManager.GetString("F28_TIT_PRECO_CUSTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F28_TIT_SAIDA() As String
            Get
                Return ResourceManager.GetString("F28_TIT_SAIDA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F28_TIT_SOMA() As String
            Get
                Return ResourceManager.GetString("F28_TIT_SOMA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F29_MSG_PROCESSADA_LIMPEZA() As String
            Get
                Return ResourceManager.GetString("F29_MSG_PROCESSADA_LIMPEZA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F29_TIT_LIMPEZA() As String
            Get
                Return ResourceManager.GetString("F29_TIT_LIMPEZA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F29_TIT_SALDO_ANTERIOR() As String
            Get
                Return ResourceManager.GetString("F29_TIT_SALDO_ANTERIOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F30_MSG_OBS_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F30_MSG_OBS_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F30_TIT_OBSERVACAO_PEDIDO() As String
            Get
                Return ResourceManager.GetString("F30_TIT_OBSERVACAO_PEDIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F31_MSG_AVISO_MIGRAR_NOVAMENTE() As String
            Get
                Return ResourceManager.GetString("F31_MSG_AVISO_MIGRAR_NOVAMENTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F31_MSG_BANCO_DADOS_NAO_ENCONTRADO() As String
            Get
                Return ResourceManager.GetString("F31_MSG_BANCO_DADOS_NAO_ENCONTRADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F31_MSG_CONFIRMAR_MIGRACAO() As String
            Get
                Return ResourceManager.GetString("F31_MSG_CONFIRMAR_MIGRACAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F31_MSG_EXCLUINDO_REG_EXISTENTES() As String
            Get
                Return ResourceManager.GetString("F31_MSG_EXCLUINDO_REG_EXISTENTES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F31_MSG_SELEC_DATABASE_MIGRAR() As String
            Get
                Return ResourceManager.GetString("F31_MSG_SELEC_DATABASE_MIGRAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F31_MSG_TAB_IMPORTADA_OK() As String
            Get
                Return ResourceManager.GetString("F31_MSG_TAB_IMPORTADA_OK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F31_MSG_TAB_SEM_REGISTROS() As String
            Get
                Return ResourceManager.GetString("F31_MSG_TAB_SEM_REGISTROS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F31_TIT_MIGRACAO_DE_VERSAO() As String
            Get
                Return ResourceManager.GetString("F31_TIT_MIGRACAO_DE_VERSAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F31_TIT_MIGRACAO_JA_PROCESSADA() As String
            Get
                Return ResourceManager.GetString("F31_TIT_MIGRACAO_JA_PROCESSADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F31_TIT_TODAS_TAB_IMPORTADAS() As String
            Get
                Return ResourceManager.GetString("F31_TIT_TODAS_TAB_IMPORTADAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F32_MSG_ALTERACOES_SALVAS() As String
            Get
                Return ResourceManager.GetString("F32_MSG_ALTERACOES_SALVAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F32_MSG_CLIQUE_BOTAO_DIREITO_MOUSE() As String
            Get
                Return ResourceManager.GetString("F32_MSG_CLIQUE_BOTAO_DIREITO_MOUSE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F32_MSG_DATA_FINAL_INVALIDA() As String
            Get
                Return ResourceManager.GetString("F32_MSG_DATA_FINAL_INVALIDA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F32_TIT_ALTERAR_PERMISSAO() As String
            Get
                Return ResourceManager.GetString("F32_TIT_ALTERAR_PERMISSAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F32_TIT_NODE_TEXT() As String
            Get
                Return ResourceManager.GetString("F32_TIT_NODE_TEXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F32_TIT_SALVO_PERMISSOES() As String
            Get
                Return ResourceManager.GetString("F32_TIT_SALVO_PERMISSOES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F34_TIT_FORM_TEXT_1() As String
            Get
                Return ResourceManager.GetString("F34_TIT_FORM_TEXT_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F34_TIT_FORM_TEXT_2() As String
            Get
                Return ResourceManager.GetString("F34_TIT_FORM_TEXT_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F34_TIT_FORM_TEXT_3() As String
            Get
                Return ResourceManager.GetString("F34_TIT_FORM_TEXT_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F35_TIT_OPERADOR() As String
            Get
                Return ResourceManager.GetString("F35_TIT_OPERADOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F35_TIT_SEM_GARCOM() As String
            Get
                Return ResourceManager.GetString("F35_TIT_SEM_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F36_MSG_ATIVAR_CONTA() As String
            Get
                Return ResourceManager.GetString("F36_MSG_ATIVAR_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F36_MSG_CONF_ATIVAR_CONTA() As String
            Get
                Return ResourceManager.GetString("F36_MSG_CONF_ATIVAR_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F37_MSG_SELEC_GARCOM_LIBERAR_CONTAS() As String
            Get
                Return ResourceManager.GetString("F37_MSG_SELEC_GARCOM_LIBERAR_CONTAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F37_TIT_FORM_TEXT_1() As String
            Get
                Return ResourceManager.GetString("F37_TIT_FORM_TEXT_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F37_TIT_FORM_TEXT_2() As String
            Get
                Return ResourceManager.GetString("F37_TIT_FORM_TEXT_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F37_TIT_FORM_TEXT_3() As String
            Get
                Return ResourceManager.GetString("F37_TIT_FORM_TEXT_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F38_TIT_FORM_TEXT() As String
            Get
                Return ResourceManager.GetString("F38_TIT_FORM_TEXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_ME_TEXT_SUPRIMENTO() As String
            Get
                Return ResourceManager.GetString("F39_ME_TEXT_SUPRIMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_MSG_ACUMULADO_PERIODO() As String
            Get
                Return ResourceManager.GetString("F39_MSG_ACUMULADO_PERIODO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_MSG_CAMPO_SEM_VALOR() As String
            Get
                Return ResourceManager.GetString("F39_MSG_CAMPO_SEM_VALOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_MSG_CONF_PROCESSAMENTO() As String
            Get
                Return ResourceManager.GetString("F39_MSG_CONF_PROCESSAMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_MSG_PREPARE_IMPRESSORA() As String
            Get
                Return ResourceManager.GetString("F39_MSG_PREPARE_IMPRESSORA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_MSG_VALOR_RETIRADA_MAIOR() As String
            Get
                Return ResourceManager.GetString("F39_MSG_VALOR_RETIRADA_MAIOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_PROCESSADO_OPERACAO() As String
            Get
                Return ResourceManager.GetString("F39_PROCESSADO_OPERACAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_TIT_CAMPO_SEM_VALOR() As String
            Get
                Return ResourceManager.GetString("F39_TIT_CAMPO_SEM_VALOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_TIT_IMPRIMIR() As String
            Get
                Return ResourceManager.GetString("F39_TIT_IMPRIMIR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_TIT_RETIRADA() As String
            Get
                Return ResourceManager.GetString("F39_TIT_RETIRADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_TIT_SUPRIMENTO() As String
            Get
                Return ResourceManager.GetString("F39_TIT_SUPRIMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F39_TOOLTIP_BOTAO_ACEITAR() As String
            Get
                Return ResourceManager.GetString("F39_TOOLTIP_BOTAO_ACEITAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F40_SELEC_A_DATA_RELATORIO() As String
            Get
                Return ResourceManager.GetString("F40_SELEC_A_DATA_RELATORIO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F41_CODIGO_NAO_CADASTRADO() As String
            Get
                Return ResourceManager.GetString("F41_CODIGO_NAO_CADASTRADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F41_MSG_INFORME_CODIGO_GARCOM() As String
            Get
                Return ResourceManager.GetString("F41_MSG_INFORME_CODIGO_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F41_TIT_CODIGO_GARCOM() As String
            Get
                Return ResourceManager.GetString("F41_TIT_CODIGO_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F42_MSG_SELECIONE_CLIENTE() As String
            Get
                Return ResourceManager.GetString("F42_MSG_SELECIONE_CLIENTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F43_MSG_CODIGO_CONTA_NAO_EXISTE() As String
            Get
                Return ResourceManager.GetString("F43_MSG_CODIGO_CONTA_NAO_EXISTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F43_MSG_CODIGO_GARCOM_NAO_EXISTE() As String
            Get
                Return ResourceManager.GetString("F43_MSG_CODIGO_GARCOM_NAO_EXISTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F43_MSG_INFOR_CODIGO_CONTA() As String
            Get
                Return ResourceManager.GetString("F43_MSG_INFOR_CODIGO_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F44_MSG_ALGUM_DADO_ALTERADO() As String
            Get
                Return ResourceManager.GetString("F44_MSG_ALGUM_DADO_ALTERADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F44_MSG_ERRO_DESCONHECIDO() As String
            Get
                Return ResourceManager.GetString("F44_MSG_ERRO_DESCONHECIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F44_MSG_SENHA_ADM_PRINC_NAO_CONFERE() As String
            Get
                Return ResourceManager.GetString("F44_MSG_SENHA_ADM_PRINC_NAO_CONFERE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F44_MSG_SENHA_EM_BRANCO() As String
            Get
                Return ResourceManager.GetString("F44_MSG_SENHA_EM_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F45_MSG_DESEJA_EXCLUIR_ESTA_LINHA() As String
            Get
                Return ResourceManager.GetString("F45_MSG_DESEJA_EXCLUIR_ESTA_LINHA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F45_MSG_NAO_POSSIVEL_EXCLUIR_ID_0_TAB_UNID() As String
            Get
                Return ResourceManager.GetString("F45_MSG_NAO_POSSIVEL_EXCLUIR_ID_0_TAB_UNID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F45_MSG_NAO_POSSIVEL_EXCLUIR_ID_1_TAB_COMP() As String
            Get
                Return ResourceManager.GetString("F45_MSG_NAO_POSSIVEL_EXCLUIR_ID_1_TAB_COMP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F45_TIT_EXCLUSAO_NEGADA() As String
            Get
                Return ResourceManager.GetString("F45_TIT_EXCLUSAO_NEGADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F46_TIT_ESTOQUE() As String
            Get
                Return ResourceManager.GetString("F46_TIT_ESTOQUE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F46_TIT_ESTOQUE_MAXIMO() As String
            Get
                Return ResourceManager.GetString("F46_TIT_ESTOQUE_MAXIMO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F46_TIT_ESTOQUE_MINIMO() As String
            Get
                Return ResourceManager.GetString("F46_TIT_ESTOQUE_MINIMO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F46_TIT_UNIDADE() As String
            Get
                Return ResourceManager.GetString("F46_TIT_UNIDADE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_CONTA_NAO_EXISTE_OU_DESATIVADA() As String
            Get
                Return ResourceManager.GetString("F47_CONTA_NAO_EXISTE_OU_DESATIVADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_ME_TEXT_AVISO() As String
            Get
                Return ResourceManager.GetString("F47_ME_TEXT_AVISO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_ME_TEXT_USUARIO_SEM_PERMISSO() As String
            Get
                Return ResourceManager.GetString("F47_ME_TEXT_USUARIO_SEM_PERMISSO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_CONF_TRANSF_ENTRE_CONTAS() As String
            Get
                Return ResourceManager.GetString("F47_MSG_CONF_TRANSF_ENTRE_CONTAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_CONTA_DESTINO_NAO_EXISTE() As String
            Get
                Return ResourceManager.GetString("F47_MSG_CONTA_DESTINO_NAO_EXISTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_CONTA_DESTINO_NAO_PODE_SER_BRANCO() As String
            Get
                Return ResourceManager.GetString("F47_MSG_CONTA_DESTINO_NAO_PODE_SER_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_CONTA_NAO_PODE_SER_IGUAIS() As String
            Get
                Return ResourceManager.GetString("F47_MSG_CONTA_NAO_PODE_SER_IGUAIS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_CONTA_ORIGEM_NAO_EXISTE() As String
            Get
                Return ResourceManager.GetString("F47_MSG_CONTA_ORIGEM_NAO_EXISTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_CONTA_ORIGEM_NAO_PODE_SER_BRANCO() As String
            Get
                Return ResourceManager.GetString("F47_MSG_CONTA_ORIGEM_NAO_PODE_SER_BRANCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_CONTAS_TRANSFERIDAS() As String
            Get
                Return ResourceManager.GetString("F47_MSG_CONTAS_TRANSFERIDAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_EXISTE_MOVIMENTO_NA_CONTA() As String
            Get
                Return ResourceManager.GetString("F47_MSG_EXISTE_MOVIMENTO_NA_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_NAO_EXISTE_MOV_CONTA_TRANSF() As String
            Get
                Return ResourceManager.GetString("F47_MSG_NAO_EXISTE_MOV_CONTA_TRANSF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_SO_ADM_PRINC_PODE_TRANSFERIR() As String
            Get
                Return ResourceManager.GetString("F47_MSG_SO_ADM_PRINC_PODE_TRANSFERIR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_TRANSF_ITENS_PROCESSADA() As String
            Get
                Return ResourceManager.GetString("F47_MSG_TRANSF_ITENS_PROCESSADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_MSG_USUARIO_SEM_PERMISSAO() As String
            Get
                Return ResourceManager.GetString("F47_MSG_USUARIO_SEM_PERMISSAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_TIT_CONTA_COM_MOVIMENTO() As String
            Get
                Return ResourceManager.GetString("F47_TIT_CONTA_COM_MOVIMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_TIT_CONTA_SEM_MOVIMENTO() As String
            Get
                Return ResourceManager.GetString("F47_TIT_CONTA_SEM_MOVIMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_TIT_PERMISSAO() As String
            Get
                Return ResourceManager.GetString("F47_TIT_PERMISSAO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F47_TIT_TRANSF_ITENS_ENTRE_CONTA() As String
            Get
                Return ResourceManager.GetString("F47_TIT_TRANSF_ITENS_ENTRE_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_MSG_BANCO_DADOS_FOI_LIMPO() As String
            Get
                Return ResourceManager.GetString("F48_MSG_BANCO_DADOS_FOI_LIMPO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_MSG_BANCO_JA_FOI_LIMPO() As String
            Get
                Return ResourceManager.GetString("F48_MSG_BANCO_JA_FOI_LIMPO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_MSG_CONF_LIMPEZA_BANCO_DADOS() As String
            Get
                Return ResourceManager.GetString("F48_MSG_CONF_LIMPEZA_BANCO_DADOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_MSG_FOI_EXCLUIDO_CONTA_ENCERRADA() As String
            Get
                Return ResourceManager.GetString("F48_MSG_FOI_EXCLUIDO_CONTA_ENCERRADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_MSG_ID_COMANDA_OU_CONTA_NAO_IDENTIFICADO() As String
            Get
                Return ResourceManager.GetString("F48_MSG_ID_COMANDA_OU_CONTA_NAO_IDENTIFICADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_MSG_INFORME_ID_COMANDA_ID_CONTA() As String
            Get
                Return ResourceManager.GetString("F48_MSG_INFORME_ID_COMANDA_ID_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_MSG_INFORME_SENHA_PROVISORIA() As String
            Get
                Return ResourceManager.GetString("F48_MSG_INFORME_SENHA_PROVISORIA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_MSG_SOMENTE_ADM_PRINC_PODE_PROCESSAR() As String
            Get
                Return ResourceManager.GetString("F48_MSG_SOMENTE_ADM_PRINC_PODE_PROCESSAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_TIT_CONTA_EXCLUIDA() As String
            Get
                Return ResourceManager.GetString("F48_TIT_CONTA_EXCLUIDA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_TIT_CUPOM_CONTA_ENCERRADA() As String
            Get
                Return ResourceManager.GetString("F48_TIT_CUPOM_CONTA_ENCERRADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_TIT_EXCLUI_CONTA_ENCERRADA() As String
            Get
                Return ResourceManager.GetString("F48_TIT_EXCLUI_CONTA_ENCERRADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_TIT_ID_COMANDA_ID_CONTA_INFORMADO() As String
            Get
                Return ResourceManager.GetString("F48_TIT_ID_COMANDA_ID_CONTA_INFORMADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_TIT_LIMPA_LANCAMENTOS_TESTE() As String
            Get
                Return ResourceManager.GetString("F48_TIT_LIMPA_LANCAMENTOS_TESTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F48_TOOLTIP_SENHA_PROVISORIA_SOLICITE() As String
            Get
                Return ResourceManager.GetString("F48_TOOLTIP_SENHA_PROVISORIA_SOLICITE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F50_AVISO_CONTA_NAO_NUMERICO() As String
            Get
                Return ResourceManager.GetString("F50_AVISO_CONTA_NAO_NUMERICO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F50_AVISO_TAXA_ZERADA() As String
            Get
                Return ResourceManager.GetString("F50_AVISO_TAXA_ZERADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F50_CONF_ZERAM_TAXA_SERVICO() As String
            Get
                Return ResourceManager.GetString("F50_CONF_ZERAM_TAXA_SERVICO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F50_SEND_KEY_ATUAL_CC() As String
            Get
                Return ResourceManager.GetString("F50_SEND_KEY_ATUAL_CC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F50_TIT_APLICATIVO_COMANDA() As String
            Get
                Return ResourceManager.GetString("F50_TIT_APLICATIVO_COMANDA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F50_TIT_MSG_ZERAR_TX_SERVICO() As String
            Get
                Return ResourceManager.GetString("F50_TIT_MSG_ZERAR_TX_SERVICO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F50_TIT_ZERAR_TAXA_SERVICO() As String
            Get
                Return ResourceManager.GetString("F50_TIT_ZERAR_TAXA_SERVICO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Filtro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Filtro", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property foto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("foto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Garcom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Garcom", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Garcom_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Garcom_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property GarconConta_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("GarconConta_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Garcons() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Garcons", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Grupo_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Grupo_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Grupos_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Grupos_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Help2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HLP_Agendamento_Backup() As String
            Get
                Return ResourceManager.GetString("HLP_Agendamento_Backup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Altera_Senha_Usuario() As String
            Get
                Return ResourceManager.GetString("HLP_Altera_Senha_Usuario", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Atualiza_Saldo_Conta_Corrente() As String
            Get
                Return ResourceManager.GetString("HLP_Atualiza_Saldo_Conta_Corrente", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Atualizacao() As String
            Get
                Return ResourceManager.GetString("HLP_Atualizacao", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Auditoria() As String
            Get
                Return ResourceManager.GetString("HLP_Auditoria", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Barra_de_Ferramentas() As String
            Get
                Return ResourceManager.GetString("HLP_Barra_de_Ferramentas", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Barra_de_Status() As String
            Get
                Return ResourceManager.GetString("HLP_Barra_de_Status", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Cadastro_de_Clientes() As String
            Get
                Return ResourceManager.GetString("HLP_Cadastro_de_Clientes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Cadastro_de_Contas() As String
            Get
                Return ResourceManager.GetString("HLP_Cadastro_de_Contas", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Cadastro_de_Dispositivos() As String
            Get
                Return ResourceManager.GetString("HLP_Cadastro_de_Dispositivos", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Cadastro_de_Funcoes() As String
            Get
                Return ResourceManager.GetString("HLP_Cadastro_de_Funcoes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Cadastro_de_Garcons() As String
            Get
                Return ResourceManager.GetString("HLP_Cadastro_de_Garcons", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Cadastro_de_Grupos() As String
            Get
                Return ResourceManager.GetString("HLP_Cadastro_de_Grupos", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Cadastro_de_Locais() As String
            Get
                Return ResourceManager.GetString("HLP_Cadastro_de_Locais", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Cadastro_de_Observacao_Pedido() As String
            Get
                Return ResourceManager.GetString("HLP_Cadastro_de_Observacao_Pedido", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Cadastro_de_Produtos() As String
            Get
                Return ResourceManager.GetString("HLP_Cadastro_de_Produtos", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Cadastro_de_Usuarios() As String
            Get
                Return ResourceManager.GetString("HLP_Cadastro_de_Usuarios", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Comunicacao_Android() As String
            Get
                Return ResourceManager.GetString("HLP_Comunicacao_Android", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Configuracoes() As String
            Get
                Return ResourceManager.GetString("HLP_Configuracoes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Conta_Corrente() As String
            Get
                Return ResourceManager.GetString("HLP_Conta_Corrente", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Copia_de_Seguranca() As String
            Get
                Return ResourceManager.GetString("HLP_Copia_de_Seguranca", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Dados_Conexao() As String
            Get
                Return ResourceManager.GetString("HLP_Dados_Conexao", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Dados_do_Contribuinte() As String
            Get
                Return ResourceManager.GetString("HLP_Dados_do_Contribuinte", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Debito_Conta_Corrente() As String
            Get
                Return ResourceManager.GetString("HLP_Debito_Conta_Corrente", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Encerramento_Conta() As String
            Get
                Return ResourceManager.GetString("HLP_Encerramento_Conta", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Extrato_Conta_Corrente() As String
            Get
                Return ResourceManager.GetString("HLP_Extrato_Conta_Corrente", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Historico_Acumulado_no_Caixa() As String
            Get
                Return ResourceManager.GetString("HLP_Historico_Acumulado_no_Caixa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Historico_Contas_Abertas() As String
            Get
                Return ResourceManager.GetString("HLP_Historico_Contas_Abertas", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Historico_Contas_Encerradas() As String
            Get
                Return ResourceManager.GetString("HLP_Historico_Contas_Encerradas", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Historico_do_Faturamento() As String
            Get
                Return ResourceManager.GetString("HLP_Historico_do_Faturamento", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Historico_Taxa_de_Serviço() As String
            Get
                Return ResourceManager.GetString("HLP_Historico_Taxa_de_Serviço", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Lancamento_Entrada_Estoque() As String
            Get
                Return ResourceManager.GetString("HLP_Lancamento_Entrada_Estoque", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Lancamentos_de_Comanda() As String
            Get
                Return ResourceManager.GetString("HLP_Lancamentos_de_Comanda", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Limpa_Lancamentos_Conta_Corrente() As String
            Get
                Return ResourceManager.GetString("HLP_Limpa_Lancamentos_Conta_Corrente", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Login_do_Usuario() As String
            Get
                Return ResourceManager.GetString("HLP_Login_do_Usuario", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Logoff_do_Usuario() As String
            Get
                Return ResourceManager.GetString("HLP_Logoff_do_Usuario", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Manutencao_Saldos_Estoque() As String
            Get
                Return ResourceManager.GetString("HLP_Manutencao_Saldos_Estoque", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Migracao_de_Versao() As String
            Get
                Return ResourceManager.GetString("HLP_Migracao_de_Versao", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_No_Monitor() As String
            Get
                Return ResourceManager.GetString("HLP_No_Monitor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Observar_Pedido() As String
            Get
                Return ResourceManager.GetString("HLP_Observar_Pedido", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Pedidos_Monitor() As String
            Get
                Return ResourceManager.GetString("HLP_Pedidos_Monitor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Permissao_Atividade() As String
            Get
                Return ResourceManager.GetString("HLP_Permissao_Atividade", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Permissao_Menu() As String
            Get
                Return ResourceManager.GetString("HLP_Permissao_Menu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Quadro_de_Clientes_C_Corrente() As String
            Get
                Return ResourceManager.GetString("HLP_Quadro_de_Clientes_C_Corrente", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Quadro_de_Contas() As String
            Get
                Return ResourceManager.GetString("HLP_Quadro_de_Contas", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Quadro_de_Contas_Desativadas() As String
            Get
                Return ResourceManager.GetString("HLP_Quadro_de_Contas_Desativadas", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Quadro_de_Garcons_e_Clientes_C_Corrente() As String
            Get
                Return ResourceManager.GetString("HLP_Quadro_de_Garcons_e_Clientes_C_Corrente", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Quadro_de_Garcons_e_Contas() As String
            Get
                Return ResourceManager.GetString("HLP_Quadro_de_Garcons_e_Contas", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Registro_Aplicativo() As String
            Get
                Return ResourceManager.GetString("HLP_Registro_Aplicativo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Acumulado_no_Caixa() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Acumulado_no_Caixa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Faturamento_dia_a_dia() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Faturamento_dia_a_dia", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Faturamento_Diario() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Faturamento_Diario", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Faturamento_Mensal() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Faturamento_Mensal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Faturamento_por_Garcom() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Faturamento_por_Garcom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Inventario() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Inventario", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Resumo_Diario_Conta() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Resumo_Diario_Conta", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Resumo_Diario_Garcom() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Resumo_Diario_Garcom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Resumo_Impostos() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Resumo_Impostos", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Resumo_Mensal_Conta() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Resumo_Mensal_Conta", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Resumo_Mensal_Garcom() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Resumo_Mensal_Garcom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Resumo_Produtos_Vendidos() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Resumo_Produtos_Vendidos", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Relatorio_Totais_Contas() As String
            Get
                Return ResourceManager.GetString("HLP_Relatorio_Totais_Contas", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Repara_Banco_de_Dados() As String
            Get
                Return ResourceManager.GetString("HLP_Repara_Banco_de_Dados", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Retirada_de_Caixa() As String
            Get
                Return ResourceManager.GetString("HLP_Retirada_de_Caixa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Selecao_Codigo_Garcom_e_Conta() As String
            Get
                Return ResourceManager.GetString("HLP_Selecao_Codigo_Garcom_e_Conta", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Selecao_Garcom_Codigo() As String
            Get
                Return ResourceManager.GetString("HLP_Selecao_Garcom_Codigo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Selecao_Garcom_Foto() As String
            Get
                Return ResourceManager.GetString("HLP_Selecao_Garcom_Foto", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Sobre_o_Aplicativo() As String
            Get
                Return ResourceManager.GetString("HLP_Sobre_o_Aplicativo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Suprimento_de_Caixa() As String
            Get
                Return ResourceManager.GetString("HLP_Suprimento_de_Caixa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Tabela_de_Computadores() As String
            Get
                Return ResourceManager.GetString("HLP_Tabela_de_Computadores", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Tabela_de_Unidades() As String
            Get
                Return ResourceManager.GetString("HLP_Tabela_de_Unidades", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Tabela_Itens_de_Caixa() As String
            Get
                Return ResourceManager.GetString("HLP_Tabela_Itens_de_Caixa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Transfere_Conta() As String
            Get
                Return ResourceManager.GetString("HLP_Transfere_Conta", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Transfere_Itens() As String
            Get
                Return ResourceManager.GetString("HLP_Transfere_Itens", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Utilitarios() As String
            Get
                Return ResourceManager.GetString("HLP_Utilitarios", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HLP_Zerar_Taxa_de_Servico_de_Conta() As String
            Get
                Return ResourceManager.GetString("HLP_Zerar_Taxa_de_Servico_de_Conta", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Idioma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Idioma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Impressora_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Impressora_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Impressora_JatoTinta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Impressora_JatoTinta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IndiceAjuda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IndiceAjuda", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ItensDeCaixa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ItensDeCaixa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LancamentosDeEntrada() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LancamentosDeEntrada", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LancEstoque_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("LancEstoque_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Limpa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Limpa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Limpa_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Limpa_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Locais_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Locais_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Login_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Login_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Logoff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Logoff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lupa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lupa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property M01_AVISO_VENC_LICENCA() As String
            Get
                Return ResourceManager.GetString("M01_AVISO_VENC_LICENCA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_MSG_AVANCO_DATA() As String
            Get
                Return ResourceManager.GetString("M01_MSG_AVANCO_DATA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_MSG_AVANCO_DATA_WINDOWS() As String
            Get
                Return ResourceManager.GetString("M01_MSG_AVANCO_DATA_WINDOWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_MSG_BOTAO_SAIR() As String
            Get
                Return ResourceManager.GetString("M01_MSG_BOTAO_SAIR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_MSG_DIASRESTANTE() As String
            Get
                Return ResourceManager.GetString("M01_MSG_DIASRESTANTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_MSG_DIASRESTANTES() As String
            Get
                Return ResourceManager.GetString("M01_MSG_DIASRESTANTES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_MSG_INF_SENHA_OBTIDA() As String
            Get
                Return ResourceManager.GetString("M01_MSG_INF_SENHA_OBTIDA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_MSG_RESTAMXDIAS() As String
            Get
                Return ResourceManager.GetString("M01_MSG_RESTAMXDIAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_MSG_RESTAXDIA() As String
            Get
                Return ResourceManager.GetString("M01_MSG_RESTAXDIA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_MSG_SENHA_LIB_NAO_CONFERE() As String
            Get
                Return ResourceManager.GetString("M01_MSG_SENHA_LIB_NAO_CONFERE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_MSG_TERM_PRAZO_DEMO() As String
            Get
                Return ResourceManager.GetString("M01_MSG_TERM_PRAZO_DEMO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_MSG_VENCIMENTO() As String
            Get
                Return ResourceManager.GetString("M01_MSG_VENCIMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_TIT_DATA_SISTEMA() As String
            Get
                Return ResourceManager.GetString("M01_TIT_DATA_SISTEMA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_TIT_INF_SENHA_OBTIDA() As String
            Get
                Return ResourceManager.GetString("M01_TIT_INF_SENHA_OBTIDA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_TIT_LIC_PERIODO() As String
            Get
                Return ResourceManager.GetString("M01_TIT_LIC_PERIODO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property M01_TIT_SENHA_LIB_NAO_CONFERE() As String
            Get
                Return ResourceManager.GetString("M01_TIT_SENHA_LIB_NAO_CONFERE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MaxListView_amarelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MaxListView_amarelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MaxListView_azul() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MaxListView_azul", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MaxListView_verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MaxListView_verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Migra_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Migra_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property MigracaoDeVersao() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MigracaoDeVersao", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MostraSenha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MostraSenha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Motoboy_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Motoboy_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property MoveFirst() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveFirst", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MoveLast() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveLast", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MoveNext() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveNext", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MovePrevious() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MovePrevious", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Papeis_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Papeis_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property PedidosNoMonitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PedidosNoMonitor", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Permissoes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Permissoes", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pesquisa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pesquisa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Print1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Print1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Print2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Print2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Print3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Print3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Print4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Print4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Print5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Print5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Processamentos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Processamentos", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Produtos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Produtos", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Produtos_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Produtos_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_A_PAGAR() As String
            Get
                Return ResourceManager.GetString("R01_TIT_A_PAGAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_CABECALHO_1() As String
            Get
                Return ResourceManager.GetString("R01_TIT_CABECALHO_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_CABECALHO_2() As String
            Get
                Return ResourceManager.GetString("R01_TIT_CABECALHO_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_CABECALHO_3() As String
            Get
                Return ResourceManager.GetString("R01_TIT_CABECALHO_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_CADA() As String
            Get
                Return ResourceManager.GetString("R01_TIT_CADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_CONSUMO() As String
            Get
                Return ResourceManager.GetString("R01_TIT_CONSUMO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_CONTA() As String
            Get
                Return ResourceManager.GetString("R01_TIT_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_DATA() As String
            Get
                Return ResourceManager.GetString("R01_TIT_DATA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_GARCOM() As String
            Get
                Return ResourceManager.GetString("R01_TIT_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_OBRIG_PELA_PREFER() As String
            Get
                Return ResourceManager.GetString("R01_TIT_OBRIG_PELA_PREFER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_PERMANENCIA() As String
            Get
                Return ResourceManager.GetString("R01_TIT_PERMANENCIA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_RECEBIDO() As String
            Get
                Return ResourceManager.GetString("R01_TIT_RECEBIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_SEM_VALOR_FISCAL() As String
            Get
                Return ResourceManager.GetString("R01_TIT_SEM_VALOR_FISCAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_SERVICO() As String
            Get
                Return ResourceManager.GetString("R01_TIT_SERVICO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_TEMPO_PERMANENCIA() As String
            Get
                Return ResourceManager.GetString("R01_TIT_TEMPO_PERMANENCIA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_TOTAL() As String
            Get
                Return ResourceManager.GetString("R01_TIT_TOTAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R01_TIT_TROCO() As String
            Get
                Return ResourceManager.GetString("R01_TIT_TROCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R02_MSG_PEDIDO_ENVIADO_NUM_LOCAL() As String
            Get
                Return ResourceManager.GetString("R02_MSG_PEDIDO_ENVIADO_NUM_LOCAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R02_MSG_PEDIDO_NAO_ENVIADO() As String
            Get
                Return ResourceManager.GetString("R02_MSG_PEDIDO_NAO_ENVIADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R02_MSG_PEDIDO_NAO_ENVIADO_IMPRESSORA() As String
            Get
                Return ResourceManager.GetString("R02_MSG_PEDIDO_NAO_ENVIADO_IMPRESSORA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R02_TIT_OBS() As String
            Get
                Return ResourceManager.GetString("R02_TIT_OBS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R02_TIT_PEDIDO_NUMERO_LOCAL() As String
            Get
                Return ResourceManager.GetString("R02_TIT_PEDIDO_NUMERO_LOCAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R02_TIT_PEDIDOS() As String
            Get
                Return ResourceManager.GetString("R02_TIT_PEDIDOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R02_TIT_QUANTIDADE() As String
            Get
                Return ResourceManager.GetString("R02_TIT_QUANTIDADE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R03_MSG_CANCELADO_PEDIDO_NUMERO() As String
            Get
                Return ResourceManager.GetString("R03_MSG_CANCELADO_PEDIDO_NUMERO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R03_MSG_CANCELAMENTO_ENVIADO() As String
            Get
                Return ResourceManager.GetString("R03_MSG_CANCELAMENTO_ENVIADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R03_MSG_TEMPO_ENVIAR_ESGOTADO() As String
            Get
                Return ResourceManager.GetString("R03_MSG_TEMPO_ENVIAR_ESGOTADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R03_TIT_CANCELAMENTO_PEDIDO_NUM_LOCAL() As String
            Get
                Return ResourceManager.GetString("R03_TIT_CANCELAMENTO_PEDIDO_NUM_LOCAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R03_TIT_CANCELAMENTO_PEDIDO_NUMERO() As String
            Get
                Return ResourceManager.GetString("R03_TIT_CANCELAMENTO_PEDIDO_NUMERO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R03_TIT_CANCELAR() As String
            Get
                Return ResourceManager.GetString("R03_TIT_CANCELAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R04_TIT_ASSINATURA() As String
            Get
                Return ResourceManager.GetString("R04_TIT_ASSINATURA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R04_TIT_VALE_TROCO() As String
            Get
                Return ResourceManager.GetString("R04_TIT_VALE_TROCO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R05_TIT_BAIRRO() As String
            Get
                Return ResourceManager.GetString("R05_TIT_BAIRRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R05_TIT_CELULAR() As String
            Get
                Return ResourceManager.GetString("R05_TIT_CELULAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R05_TIT_CIDADE() As String
            Get
                Return ResourceManager.GetString("R05_TIT_CIDADE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R05_TIT_CLIENTE() As String
            Get
                Return ResourceManager.GetString("R05_TIT_CLIENTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R05_TIT_ENDERECO() As String
            Get
                Return ResourceManager.GetString("R05_TIT_ENDERECO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R05_TIT_ENTREGA() As String
            Get
                Return ResourceManager.GetString("R05_TIT_ENTREGA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R05_TIT_MOTOBOY() As String
            Get
                Return ResourceManager.GetString("R05_TIT_MOTOBOY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R05_TIT_OBSERV() As String
            Get
                Return ResourceManager.GetString("R05_TIT_OBSERV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R05_TIT_PEDIDO() As String
            Get
                Return ResourceManager.GetString("R05_TIT_PEDIDO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R05_TIT_SOMA() As String
            Get
                Return ResourceManager.GetString("R05_TIT_SOMA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R06_PREPOSICAO_A() As String
            Get
                Return ResourceManager.GetString("R06_PREPOSICAO_A", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R06_TIT_DETALHE_RETIRADA() As String
            Get
                Return ResourceManager.GetString("R06_TIT_DETALHE_RETIRADA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R06_TIT_DETALHE_SUPRIMENTO() As String
            Get
                Return ResourceManager.GetString("R06_TIT_DETALHE_SUPRIMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R06_TIT_PERIODO() As String
            Get
                Return ResourceManager.GetString("R06_TIT_PERIODO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R06_TIT_RETIRADA_DE_CAIXA() As String
            Get
                Return ResourceManager.GetString("R06_TIT_RETIRADA_DE_CAIXA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R06_TIT_SUPRIMENTO_DE_CAIXA() As String
            Get
                Return ResourceManager.GetString("R06_TIT_SUPRIMENTO_DE_CAIXA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R07_PERMANCENCIA() As String
            Get
                Return ResourceManager.GetString("R07_PERMANCENCIA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R07_TIT_DETALHE_RESUMO() As String
            Get
                Return ResourceManager.GetString("R07_TIT_DETALHE_RESUMO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R07_TIT_RESUMO_DA_CONTA() As String
            Get
                Return ResourceManager.GetString("R07_TIT_RESUMO_DA_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R07_TIT_TOTAL_DA_CONTA() As String
            Get
                Return ResourceManager.GetString("R07_TIT_TOTAL_DA_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R07_TIT_VALOR_PRODUTOS() As String
            Get
                Return ResourceManager.GetString("R07_TIT_VALOR_PRODUTOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R07_TIT_VALOR_SERVICO() As String
            Get
                Return ResourceManager.GetString("R07_TIT_VALOR_SERVICO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R08_TIT_ACUMULADO_NO_CAIXA() As String
            Get
                Return ResourceManager.GetString("R08_TIT_ACUMULADO_NO_CAIXA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R09_TIT_RESUMO_TAXA_DE_ENTREGA() As String
            Get
                Return ResourceManager.GetString("R09_TIT_RESUMO_TAXA_DE_ENTREGA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R09_TIT_TAXAENTREGA() As String
            Get
                Return ResourceManager.GetString("R09_TIT_TAXAENTREGA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R10_TIT_FATURAMENTO_DIARIO() As String
            Get
                Return ResourceManager.GetString("R10_TIT_FATURAMENTO_DIARIO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R10_TIT_FATURAMENTO_MENSAL() As String
            Get
                Return ResourceManager.GetString("R10_TIT_FATURAMENTO_MENSAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R10_TIT_SERVICO_DE_MESA() As String
            Get
                Return ResourceManager.GetString("R10_TIT_SERVICO_DE_MESA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R10_TIT_TOTAL_FATURADO() As String
            Get
                Return ResourceManager.GetString("R10_TIT_TOTAL_FATURADO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R10_TIT_TOTAL_GERAL() As String
            Get
                Return ResourceManager.GetString("R10_TIT_TOTAL_GERAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R11_TIT_FATURAMENTO() As String
            Get
                Return ResourceManager.GetString("R11_TIT_FATURAMENTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R11_TIT_GARCOM() As String
            Get
                Return ResourceManager.GetString("R11_TIT_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R11_TIT_RESUMO_DIARIO_GARCOM() As String
            Get
                Return ResourceManager.GetString("R11_TIT_RESUMO_DIARIO_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R11_TIT_RESUMO_MENSAL_GARCOM() As String
            Get
                Return ResourceManager.GetString("R11_TIT_RESUMO_MENSAL_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R11_TIT_RESUMO_POR_GARCOM() As String
            Get
                Return ResourceManager.GetString("R11_TIT_RESUMO_POR_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R11_TIT_SERV_MESA() As String
            Get
                Return ResourceManager.GetString("R11_TIT_SERV_MESA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R12_TIT_DETALHE_RESUMO() As String
            Get
                Return ResourceManager.GetString("R12_TIT_DETALHE_RESUMO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R12_TIT_RESUMO_DIARIO_CONTA() As String
            Get
                Return ResourceManager.GetString("R12_TIT_RESUMO_DIARIO_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R12_TIT_RESUMO_MENSAL_CONTA() As String
            Get
                Return ResourceManager.GetString("R12_TIT_RESUMO_MENSAL_CONTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R13_TIT_DETALHE_1_CONTAS_ABERTA() As String
            Get
                Return ResourceManager.GetString("R13_TIT_DETALHE_1_CONTAS_ABERTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R13_TIT_DETALHE_2_CONTAS_ABERTAS() As String
            Get
                Return ResourceManager.GetString("R13_TIT_DETALHE_2_CONTAS_ABERTAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R13_TIT_TOTAL_CONTAS_EM() As String
            Get
                Return ResourceManager.GetString("R13_TIT_TOTAL_CONTAS_EM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R13_TIT_TOTAL_DAS_CONTAS() As String
            Get
                Return ResourceManager.GetString("R13_TIT_TOTAL_DAS_CONTAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R14_TIT_DETALHE_1_RESUMO() As String
            Get
                Return ResourceManager.GetString("R14_TIT_DETALHE_1_RESUMO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R14_TIT_DETALHE_2_RESUMO() As String
            Get
                Return ResourceManager.GetString("R14_TIT_DETALHE_2_RESUMO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R14_TIT_RESUMO_DOS_IMPOSTOS() As String
            Get
                Return ResourceManager.GetString("R14_TIT_RESUMO_DOS_IMPOSTOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R15_TIT_CADASTRO_CONTAS() As String
            Get
                Return ResourceManager.GetString("R15_TIT_CADASTRO_CONTAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R15_TIT_DETALHE_CONTAS() As String
            Get
                Return ResourceManager.GetString("R15_TIT_DETALHE_CONTAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R16_TIT_CADASTRO_PRODUTOS() As String
            Get
                Return ResourceManager.GetString("R16_TIT_CADASTRO_PRODUTOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R16_TIT_DETALHE_PRODUTOS() As String
            Get
                Return ResourceManager.GetString("R16_TIT_DETALHE_PRODUTOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R17_TIT_CADASTRO_GARCONS() As String
            Get
                Return ResourceManager.GetString("R17_TIT_CADASTRO_GARCONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R17_TIT_DETALHE_GARCONS() As String
            Get
                Return ResourceManager.GetString("R17_TIT_DETALHE_GARCONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R30_TIT_E_CUSTOS() As String
            Get
                Return ResourceManager.GetString("R30_TIT_E_CUSTOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R30_TIT_PRINCIPAL() As String
            Get
                Return ResourceManager.GetString("R30_TIT_PRINCIPAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R30_TIT_RESUMO_PROD_VENDIDOS() As String
            Get
                Return ResourceManager.GetString("R30_TIT_RESUMO_PROD_VENDIDOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R31_TIT_DIVERSOS() As String
            Get
                Return ResourceManager.GetString("R31_TIT_DIVERSOS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R31_TIT_FATURAMENTO_DIA_DIA() As String
            Get
                Return ResourceManager.GetString("R31_TIT_FATURAMENTO_DIA_DIA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R31_TIT_PRINCIPAL() As String
            Get
                Return ResourceManager.GetString("R31_TIT_PRINCIPAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R32_TIT_PRINCIPAL() As String
            Get
                Return ResourceManager.GetString("R32_TIT_PRINCIPAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R32_TIT_PROD_VEND_POR_GARCOM() As String
            Get
                Return ResourceManager.GetString("R32_TIT_PROD_VEND_POR_GARCOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R33_TIT_INVENTARIO() As String
            Get
                Return ResourceManager.GetString("R33_TIT_INVENTARIO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R33_TIT_PRINCIPAL() As String
            Get
                Return ResourceManager.GetString("R33_TIT_PRINCIPAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R34_TIT_EM() As String
            Get
                Return ResourceManager.GetString("R34_TIT_EM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R34_TIT_PRINCIPAL() As String
            Get
                Return ResourceManager.GetString("R34_TIT_PRINCIPAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R35_TIT_PRINCIPAL() As String
            Get
                Return ResourceManager.GetString("R35_TIT_PRINCIPAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R36_TIT_PRINCIPAL() As String
            Get
                Return ResourceManager.GetString("R36_TIT_PRINCIPAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Refresca() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Refresca", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Registro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Registro", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Registro_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Registro_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Relatorio_Cupom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Relatorio_Cupom", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ReparaBancoDeDados() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ReparaBancoDeDados", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Resumo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Resumo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RetiradaCaixa_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("RetiradaCaixa_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Retroagir() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Retroagir", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sair() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sair", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sair2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sair2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Salva() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Salva", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SelecionaPasta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SelecionaPasta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SobreAplicativo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SobreAplicativo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Soma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Soma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransfereConta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransfereConta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransfereItem() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransfereItem", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UnidadeMedidas() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UnidadeMedidas", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Utililarios() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Utililarios", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Varinha_ico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Varinha_ico", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property VarinhaMagica() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VarinhaMagica", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property garconete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("garconete", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mesa_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mesa_red", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mesa_verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mesa_verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property seta_esquerda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("seta_esquerda", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
