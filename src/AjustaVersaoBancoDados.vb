Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

''' <summary>
''' Upgrades the database layout from the version stored in Parametros to kVersaoBanco. Each step is
''' gated on "less than n", so a database several versions behind runs every later step in ascending
''' order. Later steps rely on columns added by earlier ones, so keep the order.
''' </summary>
Public Class AjustaVersaoBancoDados

    ' Alterações no banco de dados, quando for autorizado a programa atualizar o banco de dados automaticamente
    '  ir aumentando a variável VERSAO_BANCO a cada vez que alterar o banco de dados para não precisar revalidar todos os vitens.

    ' 13/02/2014 - Coloquei as rotinas de atualizar acima do comando UPDATE SET, pois no sistema comercial o Update 
    '      às vezes recebia nothing e isso causava erro em seu tipo. Obs.: acho que um dia poderá dar problema tbm aqui

    Private Const kVersaoBanco As Integer = 34

    ''' <summary>
    ''' When no connection is passed, one is opened here and closed in Finally. A connection passed
    ''' in is left open.
    ''' </summary>
    Public Shared Sub AjustaVersao(Optional ByRef cn As OleDbConnection = Nothing)
        Dim Conectado As Boolean = False
        Dim Sql As String
        Dim i As Integer

        Try
            If IsNothing(cn) Then
                If Not AbreConexaoBancoDados(cn, True, Nothing) Then
                    Exit Sub
                End If
                Conectado = True
            End If

            ' 1000 is above kVersaoBanco, so if this value comes back unchanged, no upgrade runs.
            i = 1000 'Pode ser alterado se incrementar o banco de dados

            Using cmd As New OleDbCommand
                cmd.Connection = cn
                cmd.CommandType = CommandType.Text

                Sql = "SELECT VersaoBanco FROM Parametros WHERE Id = 1"
                i = GetFirstColumn(cmd, Sql, i)

                ' Only older databases are upgraded. A version equal to or above the constant is
                ' left untouched.
                If i < kVersaoBanco Then
                    cmd.Parameters.Clear()
                    AjustaTabelas(cmd, i)
                End If
            End Using

        Catch ex As Exception
            ' Errors are shown and swallowed, so the caller carries on with the database as it is.
            MessageBox.Show(ex.Message, "AjustaVersaoBancoDados.AjustaVersao")

        Finally
            If Conectado Then
                cn.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Every failing statement is skipped and the rest still run. The new version number is written
    ''' at the end either way, so a step never runs twice through this method.
    ''' </summary>
    Private Shared Sub AjustaTabelas(ByRef cmd As OleDbCommand, ByVal VersaoBanco As Integer)
        Dim Sql As String

        On Error Resume Next

        ' Tratamento para as alterações de banco de dados antes da 17

        If VersaoBanco = 0 Then
            Sql = "ALTER TABLE Clientes ADD COLUMN [Saldo] CURRENCY DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Clientes SET Saldo = 0"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco = 1 Then
            Sql = "ALTER TABLE Clientes DROP COLUMN [Saldo]"
            ExecutaSQL(cmd, Sql, True)

            Sql = "ALTER TABLE Clientes ADD COLUMN [Saldo] CURRENCY DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Clientes SET Saldo = 0"
            ExecutaSQL(cmd, Sql, True)
        End If

        ' From here the tests are cumulative, so each block runs for every database below its
        ' version.
        If VersaoBanco < 3 Then

            Sql = "ALTER TABLE Parametros ADD COLUMN ExigirSenhaExcluirProd BIT DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            ' The DEFAULT covers rows inserted later. The UPDATE that follows each ADD COLUMN sets
            ' rows that already exist. In Access, -1 is true.
            Sql = "UPDATE Parametros SET ExigirSenhaExcluirProd = -1"
            ExecutaSQL(cmd, Sql, True)

        End If

        If VersaoBanco < 4 Then

            Sql = "ALTER TABLE Comanda ADD COLUMN [Impresso] BIT DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Comanda SET Impresso = 0"
            ExecutaSQL(cmd, Sql, True)

        End If

        If VersaoBanco < 5 Then
            ' Chr(34) wraps a single space in double quotes to form the default, matching the
            ' UPDATE below.
            Sql = String.Format("ALTER TABLE LocalTerminal ADD COLUMN CaracterSaltoLinha TEXT(1) DEFAULT {0}, NomePapel TEXT(40) DEFAULT ""Custom Paper Size"", LarguraPapel Integer DEFAULT 80, AlturaPapel Integer DEFAULT 9487, PapelTop Integer DEFAULT 0, PapelLeft INTEGER DEFAULT 0", Chr(34) & " " & Chr(34))
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE LocalTerminal SET CaracterSaltoLinha = ' ', NomePapel = 'Custom Paper Size', LarguraPapel = 80, AlturaPapel = 9487, PapelTop = 0, PapelLeft = 0"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 6 Then
            Sql = "ALTER TABLE LocalTerminal ADD COLUMN PapelBottom INTEGER DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE LocalTerminal SET PapelBottom = 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "ALTER TABLE Parametros ADD COLUMN DesativarCtaNoEncerramento BIT DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

        End If

        If VersaoBanco < 7 Then
            Sql = "ALTER TABLE Usuarios ADD COLUMN Id_Garcom LONG DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Usuarios SET Id_Garcom = 0"
            ExecutaSQL(cmd, Sql, True)

        End If

        If VersaoBanco < 8 Then
            Sql = "ALTER TABLE Parametros ADD COLUMN CorQuadroCta TEXT(11) DEFAULT ""192;255;255"", [LarguraImagemCta] LONG DEFAULT 48, [AlturaImagemCta] LONG DEFAULT 48"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Parametros SET CorQuadroCta = '192;255;255', LarguraImagemCta = 48, AlturaImagemCta = 48"
            ExecutaSQL(cmd, Sql, True)

            Sql = "ALTER TABLE Parametros ADD COLUMN [ImgCtaFechada] TEXT(60) DEFAULT ""fechada.ico"", [ImgCtaAberta] TEXT(60) DEFAULT ""aberta.ico"", [ImgCtaOperacao] TEXT(60) DEFAULT ""operacao.ico"", [ImgCtaImpressa] TEXT(60) DEFAULT ""impressa.ico"", [ImgCtaImpressa2] TEXT(60) DEFAULT ""impressa2.ico"", [ImgCtaAlerta] TEXT(60) DEFAULT ""alerta.ico"", [ImgCtaFechar] TEXT(60) DEFAULT ""imprimir.ico"";"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Parametros SET ImgCtaAberta = 'aberta.ico', ImgCtaFechada = 'fechada.ico', ImgCtaOperacao = 'operacao.ico', ImgCtaImpressa = 'impressa.ico', ImgCtaImpressa2 = 'impressa2.ico', ImgCtaAlerta = 'alerta.ico', ImgCtaFechar = 'imprimir.ico';"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 9 Then
            Sql = "ALTER TABLE ItensCaixa ADD COLUMN [Desconto] BIT DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            ' Only items named "desconto" are flagged, ignoring case and surrounding spaces.
            Sql = "UPDATE ItensCaixa SET Desconto = -1 WHERE TRIM(LCASE(Nome)) = 'desconto'"
            ExecutaSQL(cmd, Sql, True)

        End If

        If VersaoBanco < 10 Then
            Sql = "ALTER TABLE Faturamento ADD COLUMN NumeroCupom LONG DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Faturamento SET NumeroCupom = 0 WHERE ISNULL(NumeroCupom)"
            ExecutaSQL(cmd, Sql, True)

            Sql = "ALTER TABLE LocalTerminal ADD COLUMN ModoImpressao BIT DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            ' Rescales the paper values added in the previous blocks and truncates them.
            ' AlturaPapel 9487 becomes INT(2417.07) = 2417, and LarguraPapel 80 becomes 20.
            ' Running this again would shrink them again.
            Sql = "UPDATE LocalTerminal SET NomePapel='', PapelLeft=INT(PapelLeft/3.925), PapelTop=INT(PapelTop/3.925), PapelBottom=INT(PapelBottom/3.925), LarguraPapel=INT(LarguraPapel/3.925), AlturaPapel=INT(AlturaPapel/3.925), ModoImpressao = 0"
            ExecutaSQL(cmd, Sql, True)

        End If

        If VersaoBanco < 11 Then
            Sql = "ALTER TABLE LocalTerminal ADD COLUMN FontStyle INTEGER DEFAULT 0, GraphicsUnit INTEGER DEFAULT 3"
            ExecutaSQL(cmd, Sql, True)
            ' Existing terminals get FontStyle 1, while new rows default to 0.
            Sql = "UPDATE LocalTerminal SET FontStyle = 1, GraphicsUnit = 3"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 12 Then
            Sql = "ALTER TABLE Parametros ADD COLUMN LiberarWidthForm BIT DEFAULT 0, PrintModoVB6 BIT DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)
            Sql = "UPDATE Parametros SET LiberarWidthForm = OpcaoB2"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 13 Then
            Sql = "ALTER TABLE AuxRel01 ADD COLUMN PrecoCusto CURRENCY DEFAULT 0, ValorCusto CURRENCY DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 14 Then

            Sql = "ALTER TABLE Parametros ADD COLUMN CtrMigracaoVersao BIT DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Parametros SET CtrMigracaoVersao = OpcaoB7"
            ExecutaSQL(cmd, Sql, True)

        End If

        If VersaoBanco < 15 Then
            Sql = "ALTER TABLE Parametros ADD COLUMN LimiteDesativarCtas INTEGER DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Parametros SET LimiteDesativarCtas = 50"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 16 Then

            Sql = "ALTER TABLE Parametros ADD COLUMN ShowMsgPedidoNaoEnviado BIT DEFAULT 0, AlterarNomeCtaDesativada BIT DEFAULT 0, NomeCtaDesativada TEXT(20) DEFAULT 'conta ###'"
            ExecutaSQL(cmd, Sql, True)

            ' Only the parameter row with id 1 is set.
            Sql = "UPDATE Parametros SET ShowMsgPedidoNaoEnviado = -1, AlterarNomeCtaDesativada = 0, NomeCtaDesativada = 'conta ###' WHERE id = 1"
            ExecutaSQL(cmd, Sql, True)

        End If

        ' Outras alterações de banco de dados pós versão 17

        If VersaoBanco < 17 Then
            ' adiciona as permissões para os clientes a partir do permission 1171
            Dim Permissoes() As String = {"Incluir", "Alterar", "Excluir", "Emitir relatório"}
            ' Client permissions use ids 1171 to 1174. Device permissions use 1181 to 1183, taking
            ' only the first three texts, so no "Emitir relatório" entry is added for devices.
            Dim cod As Integer = 1171
            Dim txtPermissao As String = String.Empty

            ' Permissoes(i - cod) maps 1171 to "Incluir" and 1174 to "Emitir relatório".
            For i As Integer = cod To cod + 3
                txtPermissao = String.Format("{0} cadastro de clientes", Permissoes(i - cod))
                Sql = String.Format("INSERT INTO Permissao_Texto (id_permissao, descricao) VALUES ({0}, '{1}')", i, txtPermissao)
                ExecutaSQL(cmd, Sql, True)
            Next

            cod = 1181
            For i As Integer = cod To cod + 2
                txtPermissao = String.Format("{0} cadastro de dispositivos", Permissoes(i - cod))
                Sql = String.Format("INSERT INTO Permissao_Texto (id_permissao, descricao) VALUES ({0}, '{1}')", i, txtPermissao)
                ExecutaSQL(cmd, Sql, True)
            Next

        End If

        If VersaoBanco < 18 Then
            ' adiciona o idioma
            Sql = "ALTER TABLE Parametros ADD COLUMN Idioma Text(10) DEFAULT 'pt-BR'"
            ExecutaSQL(cmd, Sql, True)

            Sql = String.Format("UPDATE Parametros SET Idioma = '{0}' WHERE id = 1", Cultura.GetTwoLetterCurrentUICulture.Trim)
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 19 Then

            ' Every account gets Now first. AtribuiDataIniMov then overwrites open accounts with
            ' the date of their earliest order. Step 21 later clears closed accounts, so that step
            ' must stay after this one.
            Sql = "UPDATE Contas SET DataIniMov = Now;"
            ExecutaSQL(cmd, Sql, True)

            AtribuiDataIniMov(cmd)
        End If

        If VersaoBanco < 20 Then
            ' adiciona uma coluna de data time stamp para forçara a alterara o registro do dispositivo
            ' no banco de dados e então gerar a fila para a replicação de dados.

            Sql = "ALTER TABLE Dispositivos ADD COLUMN data_alt DATETIME"
            ExecutaSQL(cmd, Sql, True)

            Sql = "ALTER TABLE Dispositivos ALTER data_alt DATETIME DEFAULT Now() NOT NULL"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Dispositivos SET data_alt = Now()"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 21 Then
            ' retira a data de inicio quando a consumação estiver fechada, devido a erro na contagem de dias da
            ' desativação automática das contas.

            Sql = "UPDATE Contas SET DataIniMov = Null WHERE Aberta = 0"
            ExecutaSQL(cmd, Sql, True)

        End If

        ' Touches only the registry and App.Config, not the database.
        If VersaoBanco < 22 Then
            ' migra a pasta de pedidos para App.Config
            SalvaPastaPedidos()
        End If

        If VersaoBanco < 23 Then
            ' adiciona campo para armazenar receita ou ficha técnica do produto

            Sql = "ALTER TABLE Produtos ADD COLUMN TemReceita BIT DEFAULT 0, Receita LONGTEXT"
            ExecutaSQL(cmd, Sql, True)

        End If

        If VersaoBanco < 24 Then
            ' replicação do pedido, se houver alteração nos itens pedidos, alterar também em outro local

            Sql = "ALTER TABLE Locais ADD COLUMN Id_ReplicarPedido LONG DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Locais SET Id_ReplicarPedido = 0"
            ExecutaSQL(cmd, Sql, True)

        End If

        If VersaoBanco < 25 Then
            ' Senha para alterar dados do produto

            Sql = "ALTER TABLE Parametros ADD COLUMN ExigirSenhaAlterarProd BIT DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            ' The new flag starts with the value of the delete-password flag from step 3.
            Sql = "UPDATE Parametros SET ExigirSenhaAlterarProd = ExigirSenhaExcluirProd"
            ExecutaSQL(cmd, Sql, True)

        End If

        If VersaoBanco < 26 Then
            ' a tabela grupos foi liberada para criar o campo para aliquotas de ICMS
            Sql = "ALTER TABLE Grupos ADD COLUMN Aliquota TEXT(5) DEFAULT ''"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 27 Then
            ' ID_Device e ID_Auxiliar para diferenciar o usuario do device com o usuario web, 
            '   pois pode ter o mesmo id_conta das duas pontas. 
            '   alterada tbm replicacao de dados web para alterar id_conta para id_cliente
            Sql = "ALTER TABLE Comanda ADD COLUMN Id_Device TEXT(8) DEFAULT '.'"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Comanda SET Id_Device = '.'"
            ExecutaSQL(cmd, Sql, True)

            Sql = "ALTER TABLE Comanda ADD COLUMN Id_Auxiliar TEXT(10) DEFAULT '.'"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Comanda SET Id_Auxiliar = '.'"
            ExecutaSQL(cmd, Sql, True)

        End If

        If VersaoBanco < 28 Then
            ' Parâmetro que informa se deve ser acumulado pedidos ao pedir mais itens do que consta no último pedido enviado
            Sql = "ALTER TABLE Parametros ADD COLUMN AcumularPedidos BIT DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Parametros SET AcumularPedidos = -1"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 29 Then
            ' Salvar número da conta para expor na interface do comanda gerenciador

            Sql = "ALTER TABLE Faturamento ADD COLUMN Conta TEXT(30)"
            ExecutaSQL(cmd, Sql, True)

            ' Only billing rows with a matching account get a name. The others stay Null.
            Sql = "UPDATE Faturamento AS f INNER JOIN Contas AS c ON f.Id_Conta = c.Id_Conta SET f.Conta = c.Nome"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 30 Then
            ' Armazenar data do pedido na tabela de comanda.
            ' Armazena as permissões que o gerente pode editar

            Sql = "ALTER TABLE Comanda ADD COLUMN DataPedido DATETIME"
            ExecutaSQL(cmd, Sql, True)

            ' Existing orders take their order date from Data.
            Sql = "UPDATE Comanda SET DataPedido = Data"
            ExecutaSQL(cmd, Sql, True)

            ' Cria campo na tabela de Dispositivos

            Sql = "ALTER TABLE Dispositivos ADD COLUMN gerente BIT DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 31 Then
            ' Parâmetro na tabela de Locais para não zerar o pedido quando mandar imprimir duas vias
            Sql = "ALTER TABLE Locais ADD COLUMN NaoZerarPedido BIT DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)
        End If

        If VersaoBanco < 32 Then
            ' Parâmetro na tabela dos parâmetros para definir o modelo de pedido impresso no restaurante
            Sql = "ALTER TABLE Parametros ADD COLUMN ModeloPedido Integer DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Parametros SET ModeloPedido = 0"
            ExecutaSQL(cmd, Sql, True)
        End If

        ' The baseline date for all new clients must be set first. The second call then overwrites
        ' it wherever real activity is found.
        If VersaoBanco < 33 Then
            ' Atenção!!! só pode incluir um código depois desse comentário
            ' código para novos clientes, incluídos após o migrado, considerado que é maior que 200.000,
            ' a partir dessa versão 33, nunca serão migrados para outro computador.
            ' Necessário para dar o comando exe migrar veja nas rotinas a seguir
            AtribuiDataTodosCli(cmd)

            ' a coluna de cliente deve ser atualizada especificamente para os novos clientes, pois a migração
            '   de banco efetua a limpeza da tabela comandaFechada. Pode residir coisas indevidas.
            AtribuiDataUltMovCliente(cmd)
        End If

        ' Gated on the constant, so this is the step for version 34. Before raising kVersaoBanco,
        ' change this test to "< 34" and add the new step after it. Otherwise a version-34
        ' database would run it again and reset TempoRefrescarComanda to 0.
        If VersaoBanco < kVersaoBanco Then
            ' Incluído em 05/10/2016 código do temporizador para refrescar comanda na tabela de parâmetros.

            Sql = "ALTER TABLE Parametros ADD COLUMN TempoRefrescarComanda INTEGER DEFAULT 0"
            ExecutaSQL(cmd, Sql, True)

            Sql = "UPDATE Parametros SET TempoRefrescarComanda = 0"
            ExecutaSQL(cmd, Sql, True)
        End If

        ' There is no WHERE clause, so every Parametros row gets the new version.
        Sql = "UPDATE Parametros SET VersaoBanco = @VersaoBanco"
        cmd.Parameters.Clear()
        ExecutaSQL(cmd, Sql, "@VersaoBanco", kVersaoBanco)

    End Sub

    ''' <summary>
    ''' Sets DataUltMov to today minus QuantDiasManterCmd days for every client above id 200000.
    ''' With 180 days, the date is 180 days before now.
    ''' </summary>
    Private Shared Sub AtribuiDataTodosCli(ByVal cmd As OleDbCommand)
        ' no lugar principal já é mostrado msg informando que a lista de clientes 
        '   pode estar errada ser um cadastro de 31/12/2000
        ' atribuo a data hoje menos dias apenas aos clientes acima de 200000, que não foram migrados
        Dim sql As String
        Dim dias As Integer

        ' obtenho quant dias do parametro 
        sql = "SELECT QuantDiasManterCmd FROM Parametros WHERE Id = 1"
        dias = GetFirstColumn(cmd, sql, 180)

        ' atribuo a data hoje menos os dias do parametro

        sql = "UPDATE Clientes SET DataUltMov = DateAdd('d', -{0}, Now) WHERE Id_Cliente > {1}"
        sql = String.Format(sql, dias, 200000)
        ExecutaSQL(cmd, sql, True)

    End Sub

    ''' <summary>
    ''' Two passes over the same clients. Where both queries return a client, the open-account date
    ''' from the second pass wins. Closed orders marked "*" are ignored.
    ''' </summary>
    Private Shared Sub AtribuiDataUltMovCliente(ByVal cmd As OleDbCommand)
        Dim sql As String

        sql = "SELECT Id_Conta, MAX(DataEncerramento) AS DataUltMov FROM ComandaFechada WHERE Id_Conta > @Limite AND Controle <> '*' AND Id_Conta IN (Select id_cliente From Clientes) GROUP BY Id_Conta ORDER BY Id_Conta;"
        AtribuiDataUltMovCli(cmd, sql)

        sql = "SELECT Id_Conta, DataIniMov AS DataUltMov FROM Contas WHERE NOT ISNULL(DataIniMov) AND Id_Conta > @Limite AND Id_Conta IN (Select id_cliente From Clientes) ORDER BY Id_Conta;"
        AtribuiDataUltMovCli(cmd, sql)

        cmd.Parameters.Clear()
    End Sub

    Private Shared Sub AtribuiDataUltMovCli(ByVal cmd As OleDbCommand, ByVal strSql As String)
        Dim dt As DataTable
        Dim dr As DataRow

        cmd.Parameters.Clear()

        dt = GetDataTable(cmd, strSql, "@Limite", 200000)

        strSql = "UPDATE Clientes SET DataUltMov = @DataUltMov WHERE Id_Cliente = @Id_Cliente;"

        cmd.Parameters.Clear()
        ' não posso usar cmd.Parameters.AddWithValue, pois queria mudar o datatype após inclusão automática.
        cmd.Parameters.Add("@DataUltMov", OleDbType.DBTimeStamp, 8, "DataUltMov")
        cmd.Parameters.Add("@Id_Cliente", OleDbType.Integer, 4, "Id_Cliente")

        For Each dr In dt.Rows
            cmd.Parameters("@DataUltMov").Value = dr("DataUltMov")
            ' Id_Conta from the query is the client id.
            cmd.Parameters("@Id_Cliente").Value = dr("Id_Conta")
            ExecutaSQL(cmd, strSql, True)
        Next dr

    End Sub

    ''' <summary>
    ''' For each open account, sets DataIniMov to its earliest order not marked "*". Now is the
    ''' fallback value. An account whose statement fails is skipped.
    ''' </summary>
    Private Shared Sub AtribuiDataIniMov(ByRef cmd As OleDbCommand)
        Dim sql As String
        Dim dt As DateTime
        Dim dtb As DataTable

        On Error Resume Next

        ' Obter data da primeira limitação

        ' pode ser que as contas tenha alguma consumação com limite bloqueada. Para resolver esse problema, 
        '   como sei ao certo se a conta foi desativada ?  

        ' não posso considerar que esteja desativado ainda

        ' faço listas das contas abertas e depois para cada conta vejo qual a última consumação desativada dela
        '   faço update para atribuir a data de inicio igual a data do encerramento.

        sql = "SELECT Id_Conta FROM Contas WHERE Aberta;"
        dtb = GetDataTable(cmd, sql)

        Dim dr As DataRow
        For Each dr In dtb.Rows
            sql = String.Format("SELECT MIN(Data) AS DataIni FROM Comanda WHERE (Controle <> '*' AND Id_Conta = {0});", dr("Id_Conta"))
            dt = GetFirstColumn(cmd, sql, Now)

            ' The date is written as an Access literal between "#" delimiters.
            sql = String.Format("UPDATE Contas SET DataIniMov = {0} WHERE Id_Conta = {1}", DataSql(dt, True, "#"), dr("Id_Conta"))
            ExecutaSQL(cmd, sql, True)
        Next

    End Sub

    ''' <summary>
    ''' Copies the orders folder and the socket port from the current user's registry into
    ''' App.Config.
    ''' </summary>
    Private Shared Sub SalvaPastaPedidos()
        Dim chave As Microsoft.Win32.RegistryKey
        Dim Valor As String
        Dim Nome As String = "6881"

        On Error Resume Next

        chave = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\BRADAFEN Aplicativos\Interface Comanda\DataBase", False)
        Valor = m_Inicial.gsPastaBancoDados.Trim & "\Pedidos"
        ' If the key is missing, chave is Nothing and this line errors and is skipped, so the
        ' default path under the database folder is saved.
        Valor = chave.GetValue("Pedidos", Valor).ToString
        chave.Close()
        AppConfigTrab.SalvaAppConfig("DataBase", "pastapedidos", Valor, True, "")

        chave = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\BRADAFEN Aplicativos\Interface Comanda\DadosSocket", False)
        Nome = chave.GetValue("Porta", "6881").ToString
        chave.Close()
        AppConfigTrab.SalvaAppConfig("DataBase", "porta", Nome, True, "")

    End Sub

End Class
