' Copies the data of an older Comanda Access database, chosen by the user, into the database the
' application currently uses. Accepting first reads CtrMigracaoVersao in the current database's
' Parametros row; if a migration already ran, the user must confirm and pass the admin password
' before it runs again. ProcessaMigracao opens the source through a Jet OLE DB connection string,
' rejects sources whose VersaoBanco is below 73, empties destination tables and then calls one
' MigraTab_ method per table in a fixed order. Each MigraTab_ method reads source rows into a
' DataTable, renames or fills columns, and passes them to TransfRegistros. Each one also appends a
' line to a shared summary string through MontaMensagem; the summary is shown at the end, and the
' flag is then set so the next run warns.
Imports System.Data.OleDb
Imports System.IO

Public Class frmMigraVersao
  Const KSoMigrarUmaVez As Boolean = False
  ''' <summary>
  ''' Id_Conta values above this threshold are checked against Clientes ids, both by the source
  ''' cleanup in MigraTab_Contas and by ConverteCodigoCliente.
  ''' </summary>
  Const LIMITE_CLIENTE As Integer = 1200000

  Private Sub frmMigraVersao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Icon = My.Resources.Migra_ico

    If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal
    ' The default source is Comanda.MDB in the database folder. LocalizaDB_Button or direct typing
    ' can replace it, and Aceitar_Button_Click re-checks that the file exists.
    Me.DBImportar_TextBox.Text = gsPastaBancoDados & "\" & "Comanda.MDB"
  End Sub

  Private Sub Formulario_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
    ' Opens the help file's keyword index at the migration topic whenever help is requested on
    ' this form.
    Call Help.ShowHelp(Me, gsHelpFile, HelpNavigator.KeywordIndex, My.Resources.HLP_Migracao_de_Versao)
  End Sub

  Private Sub LocalizaDB_Button_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) _
  Handles LocalizaDB_Button.Click
    On Error Resume Next
    Dim obFDialog As New OpenFileDialog

    With obFDialog
      .Title = My.Resources.F31_MSG_SELEC_DATABASE_MIGRAR
      .InitialDirectory = gsPastaBancoDados
      .Filter = "files (*.mdb)|*.mdb"
      ' The dialog starts at the file already named in the text box. Only an OK result overwrites
      ' the text box, so cancelling keeps the previous path.
      .FileName = Me.DBImportar_TextBox.Text
      .ShowReadOnly = False
      .CheckFileExists = True
      .CheckPathExists = True
      .DefaultExt = ".MDB"
      If .ShowDialog = Windows.Forms.DialogResult.OK Then
        Me.DBImportar_TextBox.Text = .FileName
      End If
    End With
  End Sub

  Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles Cancelar_Button.Click
    Me.Close()
  End Sub

  Private Sub Aceitar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles Aceitar_Button.Click

    ' bRetorno becomes True only when the pre-check finishes without throwing.
    ' MigracaoJaProcessada records whether the flag was already set, so that a second confirmation
    ' is asked for later.
    Dim bRetorno As Boolean = False
    Dim cnn As OleDbConnection = Nothing
    Dim MigracaoJaProcessada As Boolean = False

    ' Passing Nothing as the connection string opens the current (destination) database. If that
    ' fails, bRetorno stays False and the click does nothing.
    If AbreConexaoBancoDados(cnn, True, Nothing) Then
      Try
        Dim dtr As OleDbDataReader
        Dim sSQL As String = "SELECT CtrMigracaoVersao FROM Parametros WHERE Id = 1"
        dtr = GetDataReader(cnn, sSQL)
        If dtr.Read Then
          ' A DBNull in the flag column would make CBool throw, which lands in the Catch below
          ' exactly like a refusal.
          If CBool(dtr(0)) Then
            dtr.Close()
            MigracaoJaProcessada = True
            ' The empty exceptions only jump to the Catch. Declining the warning or failing the
            ' password disables Aceitar_Button, and nothing in this form enables it again.
            If MessageBox.Show(My.Resources.F31_MSG_AVISO_MIGRAR_NOVAMENTE, My.Resources.F31_TIT_MIGRACAO_JA_PROCESSADA, _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = _
               Windows.Forms.DialogResult.No Then Throw New Exception("")
            If Not SenhaAdminPrincipal.SenhaOk(cnn) Then Throw New Exception("")
          End If
        Else
          ' A missing Parametros row with Id 1 is treated the same as a migration that never ran.
          dtr.Close()
        End If
        bRetorno = True
      Catch ex As Exception
        bRetorno = False
        Me.Aceitar_Button.Enabled = False
      Finally
        ' The destination connection is closed on both paths; ProcessaMigracao opens its own
        ' connections.
        cnn.Close()
      End Try
    End If
    If bRetorno Then
      ' The source file is checked only after the pre-check passes. When it is missing, a message
      ' shows the path and Aceitar_Button stays enabled so the path can be corrected.
      If File.Exists(DBImportar_TextBox.Text) Then
        If MigracaoJaProcessada Then
          ' A repeated migration needs this second confirmation as well, and No is the default
          ' button.
          If MessageBox.Show(My.Resources.F31_MSG_CONFIRMAR_MIGRACAO, My.Resources.F31_TIT_MIGRACAO_JA_PROCESSADA & "!!!", _
                             MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = _
            Windows.Forms.DialogResult.No Then Exit Sub
        End If
        ProcessaMigracao()
      Else
        MessageBox.Show(My.Resources.F31_MSG_BANCO_DADOS_NAO_ENCONTRADO & vbNewLine & DBImportar_TextBox.Text, _
                        "Banco Importar")
      End If
    End If
  End Sub

  Private Sub ProcessaMigracao()
    Dim cnn1 As OleDbConnection = Nothing
    Dim cnn2 As OleDbConnection = Nothing
    Dim sCaminho As String

    ' The source connection comes from the trimmed text-box path, using the Jet 4.0 provider and a
    ' database password.
    sCaminho = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Jet OLEDB:Database Password={1};", _
                             DBImportar_TextBox.Text.Trim, "DATABASE_PASSWORD_PLACEHOLDER")
    If AbreConexaoBancoDados(cnn1, True, sCaminho) Then
      Dim sSQL As String = "SELECT VersaoBanco FROM Parametros WHERE Id = 1;"
      ' The source version is read from Parametros row 1. Anything below 73 shows the update
      ' notice, closes the source connection, disables Aceitar_Button and stops before the
      ' destination is touched.
      Dim Versao As Integer = CInt(GetFirstColumn(cnn1, sSQL, 0))
      If Versao < 73 Then
        MessageBox.Show( _
           "Atenção, o banco de dados da versão 1.1 está desatualizado." & vbNewLine & _
           "Atualize o aplicativo de comanda 1.1 para versão 1.1.395 e abra o aplicativo." & vbNewLine & _
           "Feito isto, faça nova cópia do banco de dados para migração de versão." & vbNewLine & _
           "link atualização: http://www.updates.example/atualiza/comand11.zip", "Banco de Dados Desatualizado", _
           MessageBoxButtons.OK, MessageBoxIcon.Information)
        cnn1.Close()
        cnn1.Dispose()
        Me.Aceitar_Button.Enabled = False
        Exit Sub
      End If

      ' cnn2 is the destination. Both buttons are disabled while tables are copied. Only
      ' Cancelar_Button is enabled again at the end, so one form instance migrates at most once.
      If AbreConexaoBancoDados(cnn2, True, Nothing) Then
        Me.Aceitar_Button.Enabled = False
        Me.Cancelar_Button.Enabled = False

        Dim dtr As OleDbDataReader
        Dim sMigraMsn As String
        sMigraMsn = String.Empty

        ' ItensCaixa runs before the bulk deletions because it only removes destination rows with
        ' Id above 1 and keeps the first row.
        MigraTab_ItensCaixa(cnn1, cnn2, sMigraMsn)
        Windows.Forms.Cursor.Current = Cursors.Default
        Windows.Forms.Application.DoEvents()

        Aviso_label.Text = My.Resources.F31_MSG_EXCLUINDO_REG_EXISTENTES
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Call ExcluiRegistros(cnn2, "Comanda") '(tem que vir antes das contas, para evitar falha de integridade)
        Call ExcluiRegistros(cnn2, "ComandaFechada") '(tem que vir antes das contas, para evitar falha de integridade)
        Call ExcluiRegistros(cnn2, "Faturamento") '(tem que vir antes das contas, para evitar falha de integridade)
        Call ExcluiRegistros(cnn2, "TaxaServico") '(tem que vir antes das contas, para evitar falha de integridade)
        Call ExcluiRegistros(cnn2, "Lancamentos") '(tem que vir antes das contas, para evitar falha de integridade)

        Call ExcluiRegistros(cnn2, "Contas") '-----Excluir registros existentes

        ' Each table emptied here is one whose MigraTab_ method inserts without deleting first;
        ' Grupos, Locais, Garcons, Clientes, ItensCaixa and MotoBoys clear their own rows. The
        ' five transaction tables above are deleted whether or not ImportarLancamentos_CheckBox is
        ' checked, so leaving it unchecked leaves them empty.
        Call ExcluiRegistros(cnn2, "Produtos")
        Call ExcluiRegistros(cnn2, "Obs_Pedidos")
        Call ExcluiRegistros(cnn2, "LocalTerminal")
        Call ExcluiRegistros(cnn2, "ContaCorrente")
        Call ExcluiRegistros(cnn2, "Dispositivos")
        MigraTab_Grupos(cnn1, cnn2, sMigraMsn)
        MigraTab_ObsPedidos(cnn1, cnn2, sMigraMsn)

        MigraTab_Locais(cnn1, cnn2, sMigraMsn)
        MigraTab_LocalTerminal(cnn1, cnn2, sMigraMsn)
        MigraTab_Garcons(cnn1, cnn2, sMigraMsn)

        ' Clientes must be migrated before Contas and ContaCorrente, because both look up the
        ' newly written destination Clientes by Codigo to translate old codes into destination
        ' Id_Cliente values.
        MigraTab_Clientes(cnn1, cnn2, sMigraMsn)
        MigraTab_Contas(cnn1, cnn2, sMigraMsn)
        MigraTab_Produtos(cnn1, cnn2, sMigraMsn)
        MigraTab_ContaCorrente(cnn1, cnn2, sMigraMsn)
        MigraTab_Dispositivos(cnn1, cnn2, sMigraMsn)

        MigraTab_MotoBoys(cnn1, cnn2, sMigraMsn)
        '---Tabelas de Lançamentos----
        If ImportarLancamentos_CheckBox.Checked Then
          ' These tables are copied only when the checkbox is ticked. SaldoCaixa passes
          ' bOnlyUpdate, so its rows are marked Modified instead of Added.
          MigraTab_SaldoCaixa(cnn1, cnn2, sMigraMsn)
          MigraTab_Faturamento(cnn1, cnn2, sMigraMsn)
          MigraTab_TaxaServico(cnn1, cnn2, sMigraMsn)
          MigraTab_Comanda(cnn1, cnn2, sMigraMsn)
          MigraTab_ComandaFechada(cnn1, cnn2, sMigraMsn)
          MigraTab_Lancamentos(cnn1, cnn2, sMigraMsn)
        End If
        '------------------------------

        sSQL = "SELECT Empresa FROM Parametros WHERE Id = 1"
        ' The source company name goes into the destination Contribuinte row 1. If the source has
        ' no Parametros row 1, the name is left unchanged.
        dtr = GetDataReader(cnn1, sSQL)
        If dtr.Read Then
          sSQL = "UPDATE Contribuinte SET Nome = @Nome WHERE Id = 1"
          ExecutaSQL(cnn2, sSQL, "@Nome", dtr("Empresa"))
        End If
        dtr.Close()

        ' The flag is set even when some tables failed, because each MigraTab_ method catches its
        ' own exceptions. From now on Aceitar_Button_Click warns before repeating.
        sSQL = "UPDATE Parametros SET CtrMigracaoVersao = True WHERE Id = 1"
        ExecutaSQL(cnn2, sSQL)

        Windows.Forms.Cursor.Current = Cursors.Default
        ' The summary holds one line per migrated table, in the order the MigraTab_ methods ran.
        MessageBox.Show(sMigraMsn, My.Resources.F31_TIT_MIGRACAO_DE_VERSAO)
        Me.Aviso_label.Text = My.Resources.F31_TIT_TODAS_TAB_IMPORTADAS
        Me.Indicador_label.Text = ""
        Me.Cancelar_Button.Enabled = True
        Me.Cancelar_Button.Focus()
      End If
    End If

    cnn1.Close()
    cnn1.Dispose()

    cnn2.Close()
    cnn2.Dispose()
  End Sub

  ''' <summary>
  ''' Appends one line built from a resource format with the table name in its placeholder. The
  ''' "imported" text is used when bHasAdd is True, otherwise the "no records" text. A table whose
  ''' migration threw keeps bHasAdd False and is reported with the no-records text.
  ''' </summary>
  Private Sub MontaMensagem(ByRef msn As String, ByVal tabela As String, ByVal bHasAdd As Boolean)
    If bHasAdd Then
      msn += String.Format(My.Resources.F31_MSG_TAB_IMPORTADA_OK, tabela) & vbNewLine
    Else
      msn += String.Format(My.Resources.F31_MSG_TAB_SEM_REGISTROS, tabela) & vbNewLine
    End If
  End Sub

#Region "Métodos para migração de versão 1.1 para 2.0"

  Private Sub MigraTab_ItensCaixa(ByRef cn1 As OleDbConnection, _
                                  ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1 As String = "Itens_Caixa"
    Dim Tabela2 As String = "ItensCaixa"

    ' Reads source Itens_Caixa into the ItensCaixa layout: Retificadora is aliased to Retificador,
    ' and only rows with Id above 0 are taken, ordered by Id.
    sSQL = String.Format("SELECT Id, Nome, Ordem, Desativado, " & _
                         "SomarNoCaixa, RetiradaParcial, Retificadora AS Retificador, ValeTroco, ContaCorrente, ExtraConta " & _
                         "FROM {0} WHERE Id > 0 ORDER BY Id", Tabela1)
    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      ' The destination keeps its row with Id 1. With bUpdateRow0, the first source row (the
      ' lowest Id, thanks to ORDER BY) is marked Modified rather than Added. For source Ids 1, 2
      ' and 5, row 1 is sent as an update and rows 2 and 5 as inserts.
      Call ExcluiRegistros(cn2, Tabela2, "WHERE Id > 1")
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id"}, , True)
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_ItensCaixa")
    Finally
      ' Running in Finally guarantees a summary line even when reading or saving threw.
      Call MontaMensagem(msn, "Itens de Caixa", bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_ObsPedidos(ByRef cn1 As OleDbConnection, _
                                  ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim tabela As String = "Obs_Pedidos"

    sSQL = String.Format("SELECT Id_Obs, Id_Grupo, Obs FROM {0} ORDER BY Id_Obs, Id_Grupo", tabela)

    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      ' Obs_Pedidos was emptied in ProcessaMigracao, so every source row is marked Added, with
      ' Id_Obs as the key.
      bHasAdd = TransfRegistros(cn2, dt, tabela, New Object() {"Id_Obs"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Migrar ObsPedidos")
    Finally
      Call MontaMensagem(msn, "Observação Pedidos", bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_Grupos(ByRef cn1 As OleDbConnection, _
                              ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim tabela As String = "Grupos"

    sSQL = String.Format("SELECT Id_Grupo, Grupo, Icone AS Icone_Grupo, EnviarPedido AS EnviarPedidoGrupo " & _
                         "FROM {0} ORDER BY Id_Grupo", tabela)
    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      For Each rowItem As DataRow In dt.Rows
        ' Icon names without a dot get ".ico" appended: "Bebida" becomes "Bebida.ico" while
        ' "x.png" is kept. A DBNull icon becomes ".ico", because its ToString is empty.
        If Not rowItem.Item("Icone_Grupo").ToString.Contains(".") Then
          rowItem.Item("Icone_Grupo") = rowItem.Item("Icone_Grupo").ToString & ".ico"
        End If
      Next

      ' Grupos is emptied completely here before insertion.
      Call ExcluiRegistros(cn2, tabela)
      bHasAdd = TransfRegistros(cn2, dt, tabela, New Object() {"Id_Grupo"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.Migrar_Grupos")
    Finally
      Call MontaMensagem(msn, tabela, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_Locais(ByRef cn1 As OleDbConnection, _
                              ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim tabela1 As String = "[Local]"
    Dim tabela2 As String = "Locais"

    sSQL = String.Format("SELECT Id_Local, [Local] AS Nome, EnviarRelatorio, SaltoFinal AS SaltoFinalRelatorio, " & _
                         "TempoCancelarPedido, OndeEnviarPedido FROM {0} WHERE Id_Local > 0 ORDER BY Id_Local", tabela1)

    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      ' Destination row Id_Local 1 is kept, and the first source row (the lowest Id_Local above 0)
      ' is sent as an update to it. All other rows are inserted.
      Call ExcluiRegistros(cn2, tabela2, "WHERE Id_Local > 1")
      bHasAdd = TransfRegistros(cn2, dt, tabela2, New Object() {"Id_Local"}, , True)
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.Migrar_Locais")
    Finally
      Call MontaMensagem(msn, tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_LocalTerminal(ByRef cn1 As OleDbConnection, _
                                     ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim tabela As String = "LocalTerminal"

    ' Id_LocalFK is aliased to Id_Local, and the pair Id_Terminal plus Id_Local is passed as the
    ' key.
    sSQL = String.Format("SELECT Id_Terminal, Id_LocalFK AS Id_Local, Impressora, Fonte, TamanhoFonte FROM {0}", tabela)
    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      bHasAdd = TransfRegistros(cn2, dt, tabela, New Object() {"Id_Terminal", "Id_Local"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.Migrar_LocalTerminal")
    Finally
      Call MontaMensagem(msn, tabela, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_Garcons(ByRef cn1 As OleDbConnection, _
                               ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1 As String = "Garçons"
    Dim Tabela2 As String = "Garcons"

    ' The cedilla names of the source table and column are mapped to Garcons and Id_Garcom, and
    ' rows with Id_Garçom of 0 or less are skipped.
    sSQL = String.Format("SELECT Id_Garçom AS Id_Garcom, Nome, Matricula, CI, CPF, Sexo, " & _
                         "Id_Device FROM {0} WHERE Id_Garçom > 0", Tabela1)
    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      ' Destination waiters with Id_Garcom of 0 or less survive, matching the rows skipped in the
      ' SELECT.
      Call ExcluiRegistros(cn2, Tabela2, "WHERE Id_Garcom > 0")
      ' The source has no Id_Papel, so the column is added and every migrated waiter gets
      ' EPapel.FIXO.
      dt.Columns.Add("Id_Papel", GetType(Integer))
      For Each rowItem As DataRow In dt.Rows
        rowItem.Item("Id_Papel") = EPapel.FIXO
      Next

      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id_Garcom"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_Garcons")
    Finally
      Call MontaMensagem(msn, Tabela1, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_Clientes(ByRef cn1 As OleDbConnection, _
                               ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "Clientes"
    Tabela2 = Tabela1
    Me.Aviso_label.Text = "Importando tabela " & Tabela2

    ' The source Id_Cliente is stored as the destination Codigo. Later lookups by Codigo map old
    ' client codes to destination Id_Cliente values.
    sSQL = String.Format("SELECT Id_Cliente AS Codigo, Nome, PessoaJuridica, CPF AS CNPJ_CPF, CI, Endereço AS Endereco, Bairro, " & _
                         "Municipio, UF, CEP, Telefone, Celular, Email, Obs, TaxaEntrega, TxServiço AS TaxaServico " & _
                         "FROM {0} ORDER BY Id_Cliente", Tabela1)
    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      ' Only destination clients with Id_Cliente above 200000 are deleted, and lower ones are
      ' kept.
      Call ExcluiRegistros(cn2, Tabela2, String.Format("WHERE Id_Cliente > {0}", 200000))
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id_Cliente"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_Clientes")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_Contas(ByRef cn1 As OleDbConnection, _
                              ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "Contas"
    Tabela2 = Tabela1
    '1-Excluir registros desta tabela com Id_Conta > 1200000 que não esteja na tabela Cliente
    sSQL = String.Format("DELETE FROM Faturamento WHERE Id_Conta > {0} AND Id_Conta NOT IN " & _
                         "(Select Id_Cliente FROM Clientes Where Id_Cliente > {0})", LIMITE_CLIENTE)
    ' These DELETEs run on cn1, so the source file itself is changed. Child tables go first and
    ' Contas last. An Id_Conta of 1200005 with no Clientes row whose Id_Cliente is 1200005 is
    ' removed from all four tables, while one that matches a client stays.
    Call ExecutaSQL(cn1, sSQL)
    sSQL = String.Format("DELETE FROM ComandaFechada WHERE Id_Conta > {0} AND Id_Conta NOT IN " & _
                        "(Select Id_Cliente FROM Clientes Where Id_Cliente > {0})", LIMITE_CLIENTE)
    Call ExecutaSQL(cn1, sSQL)
    sSQL = String.Format("DELETE FROM Comanda WHERE Id_Conta > {0} AND Id_Conta NOT IN " & _
                         "(Select Id_Cliente FROM Clientes Where Id_Cliente > {0})", LIMITE_CLIENTE)
    Call ExecutaSQL(cn1, sSQL)
    sSQL = String.Format("DELETE FROM Contas WHERE Id_Conta > {0} AND Id_Conta NOT IN " & _
                         "(Select Id_Cliente FROM Clientes Where Id_Cliente > {0})", LIMITE_CLIENTE)
    Call ExecutaSQL(cn1, sSQL)

    '2-Migrar esta tabela: alterar Id_Cliente para código da tabela cliente que corresponda.
    'Se não houver, copiar o antigo código da conta para a tabela cliente.

    sSQL = String.Format("SELECT Id_Conta, Nome, Aberta, Impressa, FecharConta, Desativada, " & _
                         "Numero AS NumeroCupom, Ocultar, Ocupante, QuantPessoas, " & _
                         "Id_Garçom AS Id_Garcom, TaxaServiço AS TaxaServico FROM {0} ORDER BY Id_Conta", Tabela1)
    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      ' Rewrites Id_Conta values above LIMITE_CLIENTE to destination Id_Cliente values, creating
      ' clients that are missing. This relies on Clientes having been migrated first.
      Call ConverteCodigoCliente(cn2, dt)

      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id_Conta"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_Contas")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_Produtos(ByRef cn1 As OleDbConnection, _
                               ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "Produtos"
    Tabela2 = Tabela1
    sSQL = String.Format("SELECT Id_Produto, Nome, Preço AS Preco, Id_Local, Id_Grupo, EnviarPedido, " & _
                         "ObsPedido, ControlarEstoque, Aliquota, Estoque, PreçoCusto AS PrecoCusto, " & _
                         "IncideTxServiço AS IncideTxServico, Icone2 AS Icone_Produto, " & _
                         "Cod_Barra AS CodigoBarra, Desativado FROM {0}", Tabela1)
    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      ' The source has no unit column, so Id_Un is added with 0 in every row.
      dt.Columns.Add("Id_Un", GetType(Integer))
      For Each rowItem As DataRow In dt.Rows
        rowItem.Item("Id_Un") = 0
      Next
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id_Produto"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_Produtos")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_ContaCorrente(ByRef cn1 As OleDbConnection, _
                                     ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "ContaCorrente"
    Tabela2 = Tabela1
    Me.Aviso_label.Text = "Importando tabela " & Tabela2

    sSQL = String.Format("SELECT Id_Cliente, Data, Historico, Valor, Saldo, Controle " & _
                         "FROM {0} ORDER BY Id_Cliente", Tabela1)
    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      Dim dtr As OleDbDataReader = Nothing
      For Each dtRow As DataRow In dt.Rows
        sSQL = "SELECT Id_Cliente FROM Clientes WHERE Codigo = @Codigo"
        ' One query per row looks up the old client code as a destination Codigo. A match replaces
        ' Id_Cliente with the destination id; without a match the old value is kept unchanged.
        dtr = GetDataReader(cn2, sSQL, "@Codigo", dtRow.Item("Id_Cliente").ToString)
        If dtr.Read Then
          dtRow.Item("Id_Cliente") = dtr("Id_Cliente")
        End If
        dtr.Close()
      Next
      ' Id is passed both as the primary key and as the auxiliary key.
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id"}, New Object() {"Id"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_ContaCorrente")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_MotoBoys(ByRef cn1 As OleDbConnection, _
                                 ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "MotoBoys"
    Tabela2 = Tabela1
    sSQL = String.Format("SELECT Id, Nome, CI, Endereco, Bairro, Municipio, UF, CEP, Telefone, " & _
                         "TelefoneMovel FROM {0}", Tabela1)

    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      ' MotoBoys is emptied completely before the insert.
      Call ExcluiRegistros(cn2, Tabela2)
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_MotoBoys")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_Dispositivos(ByRef cn1 As OleDbConnection, ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "Dispositivos"
    Tabela2 = Tabela1
    ' SELECT * passes every source column under its source name, so both tables must share column
    ' names.
    sSQL = "SELECT * FROM {0}"
    sSQL = String.Format(sSQL, Tabela1)

    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id_Device"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_Dispositivos")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_SaldoCaixa(ByRef cn1 As OleDbConnection, _
                                  ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "SaldoCaixa"
    Tabela2 = Tabela1
    sSQL = String.Format("SELECT * FROM {0}", Tabela1)

    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      ' Rows are marked Modified only, and the result comes from the TP_Update slot of bResults
      ' instead of TP_AutoIncremento.
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id"}, , , True)
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_SaldoCaixa")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_Faturamento(ByRef cn1 As OleDbConnection, _
                                  ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "Faturamento"
    Tabela2 = Tabela1
    sSQL = String.Format("SELECT * FROM {0}", Tabela1)

    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      '<----ATENÇÃO------->deve ser chamada antes de 'dt.Columns("Id_Garçom").ColumnName = "Id_Garcom"' pois
      'muda o nome de arquivo no dataset. Deste modo, a rotina não encontra-o.
      Call ConverteCodigoCliente(cn2, dt)
      ' Columns are renamed to the destination spellings without cedilla or tilde, after
      ' ConverteCodigoCliente has already read Id_Conta.
      dt.Columns("Id_Garçom").ColumnName = "Id_Garcom"
      dt.Columns("Comissão").ColumnName = "Comissao"
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id"}, New Object() {"Id"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_Faturamento")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_TaxaServico(ByRef cn1 As OleDbConnection, _
                                  ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "TaxaServiço"
    Tabela2 = "TaxaServico"
    sSQL = String.Format("SELECT * FROM {0}", Tabela1)

    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      ' Only the waiter column needs its name changed; the table name itself maps from TaxaServiço
      ' to TaxaServico.
      dt.Columns("Id_Garçom").ColumnName = "Id_Garcom"
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id"}, New Object() {"Id"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_TaxaServico")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_Comanda(ByRef cn1 As OleDbConnection, _
                                  ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "Comanda"
    Tabela2 = Tabela1
    Me.Aviso_label.Text = "Importando tabela " & Tabela2
    sSQL = String.Format("SELECT * FROM {0}", Tabela1)

    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      '<----ATENÇÃO------->deve ser chamada antes de 'dt.Columns("Id_Garçom").ColumnName = "Id_Garcom"' pois
      'muda o nome de arquivo no dataset. Deste modo, a rotina não encontra-o.
      Call ConverteCodigoCliente(cn2, dt)
      ' Price, service-fee and waiter columns are renamed to the spellings without accents used by
      ' the destination.
      dt.Columns("Preço").ColumnName = "Preco"
      dt.Columns("TaxaServiço").ColumnName = "TaxaServico"
      dt.Columns("Id_Garçom").ColumnName = "Id_Garcom"
      ' Nothing is passed as the primary key, so no key columns are given for Comanda.
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, Nothing)
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_Comanda")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_ComandaFechada(ByRef cn1 As OleDbConnection, _
                                  ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "ComandaFechada"
    Tabela2 = Tabela1
    Me.Aviso_label.Text = "Importando tabela " & Tabela2
    sSQL = String.Format("SELECT * FROM {0}", Tabela1)

    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      '<----ATENÇÃO------->deve ser chamada antes de 'dt.Columns("Id_Garçom").ColumnName = "Id_Garcom"' pois
      'muda o nome de arquivo no dataset. Deste modo, a rotina não encontra-o.
      Call ConverteCodigoCliente(cn2, dt)
      ' Same renames as in MigraTab_Comanda, applied to closed orders.
      dt.Columns("Preço").ColumnName = "Preco"
      dt.Columns("TaxaServiço").ColumnName = "TaxaServico"
      dt.Columns("Id_Garçom").ColumnName = "Id_Garcom"
      ' As with Comanda, no key columns are passed.
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, Nothing)
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_ComandaFechada")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  Private Sub MigraTab_Lancamentos(ByRef cn1 As OleDbConnection, _
                                   ByRef cn2 As OleDbConnection, ByRef msn As String)
    Dim bHasAdd As Boolean = False
    Dim sSQL As String
    Dim Tabela1, Tabela2 As String
    Tabela1 = "Lancamentos"
    Tabela2 = Tabela1
    Me.Aviso_label.Text = "Importando tabela " & Tabela2
    sSQL = String.Format("SELECT * FROM {0}", Tabela1)

    Try
      Dim dt As DataTable = GetDataTable(cn1, sSQL)
      ' The source Lancamento column becomes Id, which is also the key passed below.
      dt.Columns("Lancamento").ColumnName = "Id"
      dt.Columns("Preço").ColumnName = "Preco"
      bHasAdd = TransfRegistros(cn2, dt, Tabela2, New Object() {"Id"}, New Object() {"Id"})
      dt.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "frmMigrarVersao.MigrarTab_Lancamentos")
    Finally
      Call MontaMensagem(msn, Tabela2, bHasAdd)
    End Try
  End Sub

  ''' <summary>
  ''' Marks every DataTable row as Added (or Modified when bOnlyUpdate is set) and hands the table
  ''' to SalvaDados.SalvaDataTable, which fills bResults. The flag returned is the TP_Update slot
  ''' for update-only runs and TP_AutoIncremento otherwise. On any exception it shows the message
  ''' and returns False, because bResults starts with every element False; this includes an empty
  ''' table with bUpdateRow0, where Rows(0) throws.
  ''' </summary>
  Private Function TransfRegistros(ByRef cn As OleDbConnection, _
                                   ByRef dt As DataTable, _
                                   ByVal Tabela As String, _
                                   ByVal oPrimaryKey() As Object, _
                                   Optional ByVal oPrmKeyAux() As Object = Nothing, _
                                   Optional ByVal bUpdateRow0 As Boolean = False, _
                                   Optional ByVal bOnlyUpdate As Boolean = False) As Boolean
    ' Objetivo  : Transferir dados de uma tabela
    ' Parâmetros: 
    '           :cn. conexão de destino dos dados
    '           :dt. Datable com os dados a importar
    '           :Tabela. Tabela de destino
    '           :oPrimaryKey. Campos que compõem a chave primária
    '           :oPrmKeyAux. Chave primária alternativamente utilizada para atualização
    '           :bUpdateRow0. Atualiza o primeiro registro em vez de inseri-lo
    '           :bOnlyUpdate. Somente atualiza os campos já existentes
    ' Retorno   : Devolve se os registros foram transferidos

    Windows.Forms.Cursor.Current = Cursors.Default
    ' Pumps pending messages so the status labels repaint before the long save starts.
    Windows.Forms.Application.DoEvents()

    Dim Index As Integer = 0
    Aviso_label.Text = "Importando tabela " & Tabela & " ..."
    Windows.Forms.Cursor.Current = Cursors.WaitCursor
    Dim bResults(EMatriz.TP_tot - 1) As Boolean
    Try
      ' AcceptChanges makes every row Unchanged first, because DataRow.SetAdded and SetModified
      ' throw on rows in any other state.
      dt.AcceptChanges()
      For Each dRow As DataRow In dt.Rows
        If bOnlyUpdate Then
          dRow.SetModified()
        Else
          dRow.SetAdded()
        End If
        Index += 1
        Indicador_label.Text = Index.ToString & " registros"
      Next

      If bUpdateRow0 AndAlso Not bOnlyUpdate Then
        ' Row 0 is Added at this point, so it must be accepted back to Unchanged before
        ' SetModified is allowed.
        dt.Rows(0).AcceptChanges()
        dt.Rows(0).SetModified()
      End If

      Call SalvaDados.SalvaDataTable(cn, dt, Tabela, bResults, oPrimaryKey, oPrmKeyAux)

    Catch ex As Exception
      Windows.Forms.Cursor.Current = Cursors.Default
      MessageBox.Show(ex.Message, "TransfRegistros " & Tabela)
    End Try
    Dim Pos As Integer = 0
    If bOnlyUpdate Then Pos = EMatriz.TP_Update Else Pos = EMatriz.TP_AutoIncremento
    Windows.Forms.Cursor.Current = Cursors.Default
    ' bResults is sized from EMatriz.TP_tot, so Pos must be one of its slots.
    Return bResults(Pos)
  End Function

  ''' <summary>
  ''' Builds "DELETE FROM tabela" and appends sWhere verbatim when it is given. Nothing or an empty
  ''' string deletes every row of the table.
  ''' </summary>
  Private Sub ExcluiRegistros(ByRef cn As OleDbConnection, ByVal tabela As String, _
                              Optional ByVal sWhere As String = Nothing)
    Dim sSQL As String = String.Format("DELETE FROM {0}", tabela)
    If sWhere IsNot Nothing AndAlso sWhere <> String.Empty Then sSQL += " " & sWhere
    Call ExecutaSQL(cn, sSQL)
  End Sub

  Private Sub ConverteCodigoCliente(ByRef cn2 As OleDbConnection, ByRef dt As DataTable)
    Dim dtr As OleDbDataReader
    Dim sSQL As String
    Dim x As Integer

    For Each myrow As DataRow In dt.Rows
      ' The first pass replaces exactly three Id_Conta values with fixed six-digit ones. Equals on
      ' the boxed value also compares types, so it matches only when the column holds Integer
      ' values.
      If myrow("Id_Conta").Equals(1111111) Then myrow("Id_Conta") = 111111
      If myrow("Id_Conta").Equals(1111222) Then myrow("Id_Conta") = 111222
      If myrow("Id_Conta").Equals(1111333) Then myrow("Id_Conta") = 111333
    Next

    dtr = Nothing
    x = 0
    For Each myrow As DataRow In dt.Rows
      ' Only rows whose Id_Conta converts to more than LIMITE_CLIENTE are looked up, and smaller
      ' account ids pass through untouched.
      If CToInt(myrow("Id_Conta"), 0) > LIMITE_CLIENTE Then
        x = 0
        ' The loop tries at most twice. A hit sets x to 2, so the increment ends the loop. A miss
        ' inserts a client with Id_Cliente equal to the account id, copies it into Codigo, and
        ' retries. For Id_Conta 1200010 with no client, the insert creates Id_Cliente and Codigo
        ' 1200010, the second lookup finds it, and Id_Conta stays 1200010.
        Do While x < 2
          'Verificar se existe cliente com este código
          sSQL = "SELECT Id_Cliente FROM Clientes WHERE Codigo = @Codigo"
          dtr = GetDataReader(cn2, sSQL, "@Codigo", myrow("Id_Conta").ToString)
          If dtr.Read Then
            'Caso tenha encontrado cliente, atualizar Id_Conta com Id_Cliente encontrado.
            myrow("Id_Conta") = dtr("Id_Cliente")
            x = 2
          Else
            'Inserir cliente com este código
            sSQL = "INSERT INTO Clientes (Id_Cliente, Nome) VALUES (@Id_Cliente, " & _
                   "'Inserido p/migrar versao 1.1')"
            Call ExecutaSQL(cn2, sSQL, "@Id_Cliente", myrow("Id_Conta"))
            sSQL = "UPDATE Clientes SET Codigo = Id_Cliente WHERE Id_Cliente = @Id_Cliente"
            Call ExecutaSQL(cn2, sSQL, "@Id_Cliente", myrow("Id_Conta"))
          End If
          ' The reader is closed on each pass, before the next query reuses cn2.
          dtr.Close()
          x += 1
        Loop
      End If
    Next
  End Sub

#End Region

#Region "Métodos para migração de versão 2.0 para 3.0"

#End Region

End Class
