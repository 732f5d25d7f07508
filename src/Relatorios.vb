' Builds the text of account bills, delivery receipts, per-place product orders and their
' cancellations, change vouchers, and cash, billing, service, tax and register reports. Each
' document is either printed or listed in the frmMonitor list box. Every printing path first calls
' SelecionaImpressora, which reads the target place from Locais, draws a sequence number when
' asked and loads this terminal's page settings into the instance fields. The text is then
' assembled with MontaTexto, SaltaLinha and the Formato helpers and handed to PrintVB6.Imprime or
' Imprime.PrintDocumento, as m_Inicial.gbPrintModovb6 selects. The page fields and miModeloPedido
' live on the instance, so later documents reuse the last values loaded unless a new call replaces
' them.
Imports System.Text
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class Relatorios
   '-------------------------------------------------------------------
   '-------------------------------------------------------------------
   Private Const TWOPOINT As String = ":"
   '-------------------------------------------------------------------
   Private Const kLocalIdent As Integer = 0
   ''' <summary>
   ''' The other three kLocal values make SelecionaImpressora look the place up by its name in
   ''' Locais rather than by id.
   ''' </summary>
   Private Const kLocalCaixa As Integer = 1
   Private Const kLocalFicha As Integer = 2
   Private Const kLocalRelat As Integer = 3
   '-------------------------------------------------------------------

   '-------------------------------------------------------------------
   Private Const kRelatGeral As Integer = 0
   Private Const kRelatCupom As Integer = 1
   Private Const kRelatPedido As Integer = 2
   Private Const kRelatCancPedido As Integer = 3
   Private Const kRelatPedidoDeliv As Integer = 4
   Private Const kRelatFichaCaixa As Integer = 5
   Private Const kRelatValeTroco As Integer = 6
   '----------------------------------------------------------------------------------------------------
   Private Const kModUmaLinha As Integer = 0
   Private Const kModDuasLinhas As Integer = 1
   Private Const kMod32Colunas As Integer = 2
   Private Const kModVendaKilo As Integer = 3
   '----------------------------------------------------------------------------------------------------
   Private Const MOD_40_COLUNAS As Integer = 0
   Private Const MOD_32_COLUNAS As Integer = 1
   '----------------------------------------------------------------------------------------------------

   Private _CaracterSaltoLinha As String = Space(1)               'Caractere utilizado para saltar linhas na impressão 
   ''' <summary>
   ''' The page fields keep these defaults until SelecionaImpressora finds a LocalTerminal row for
   ''' this terminal and place. From then on, every print call made by this instance passes the
   ''' values loaded last, even for another place that has no row of its own.
   ''' </summary>
   Private _NomePapel As String = String.Empty                    'Nome do papel na Config. de Página
   Private _MargemSuperior As Integer = 0                         'Margem Superior na Config. de Página
   Private _MargemInferior As Integer = 0                         'Margem Inferior na Config. de Página
   Private _MargemEsquerda As Integer = 0                         'Margem Esquerda na Config. de Página
   Private _LarguraPapel As Integer = 0                           'Largura do Papel na Config. de Página
   Private _AlturaPapel As Integer = 0                            'Altura do Papel na Config. de Página
   Private _ModoImpressao As Boolean = False                      'Modo de Impressao: False === Reta / True === Paisagem
   Private _FontStyle As Integer = 0                              'Valor representa o Estilo de Fonte Regular
   Private _GraphicsUnit As Integer = 3                           'Valor representa a Unidade de Medida Ponto
   ''' <summary>
   ''' The constructor replaces this from Parametros. MontaTotalCupom, EmiteCupomDelivery and
   ''' ImprimeValeTroco print it next to the totals.
   ''' </summary>
   Private _SimboloMoeda As String = "R$"                         'Simbolo Monetário no Paráms.
   ''' <summary>
   ''' This is the resource preposition with one space on each side. It sits between the start and
   ''' end dates of each period heading.
   ''' </summary>
   Private _Prep_a_ As String = Space(1) + My.Resources.R06_PREPOSICAO_A.Trim + Space(1)
   '----------------------------------------------------------------------------------------------------
   '----------------------------------------------------------------------------------------------------
   Private miModeloPedido As Integer = 0
   'variáveis neccesárias somente para alguns relatórios
   Private Const SINAL_SO_IMPRIMIR As String = ":"
   ''' <summary>
   ''' Loads the currency symbol once per instance. An empty setting becomes "$". A one-character
   ''' symbol gets a leading space, so "$" is stored as " $" and fills the same two columns as "R$".
   ''' If the connection does not open, or anything fails, the default "R$" stays and no error is
   ''' shown.
   ''' </summary>
   Public Sub New()
      Try
         Dim cn As OleDbConnection = Nothing
         If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Dim sSql As String
            Dim dr As OleDbDataReader
            sSql = "SELECT SimboloMonetario FROM Parametros WHERE Id = 1"
            dr = Oper_Dados.GetDataReader(cn, sSql)
            If dr.Read Then
               _SimboloMoeda = dr.Item("SimboloMonetario").ToString.Trim()
               If _SimboloMoeda.Equals(String.Empty) Then
                  _SimboloMoeda = "$"
               End If
               If _SimboloMoeda.Length < 2 Then
                  _SimboloMoeda = Space(1) + _SimboloMoeda
               End If
            End If
            dr.Close()
            cn.Close()
         End If
      Catch ex As Exception
      End Try
   End Sub
   '----------------------------------------------------------------------------------------------------
   '---------------------------- CUPOM DE CONTA ----------------------------------------------------------
   '----------------------------------------------------------------------------------------------------
   Public Sub EmiteCupomConta(ByVal Id_Conta As Integer,
                              ByVal NomeConta As String,
                              ByRef NumeroCupom As Integer,
                              Optional ByVal QuantidadePessoas As Integer = 1,
                              Optional ByVal Adiantamento As Decimal = 0,
                              Optional ByVal TabelaComanda As String = "Comanda",
                              Optional ByVal Id_Comanda As Integer = 0,
                              Optional ByVal DataCupom As Date = Nothing)
      ' Prints the account bill from TabelaComanda (ComandaFechada with Id_Comanda reprints a closed
      ' account). A new NumeroCupom is drawn from the cashier's counter only when it arrives as 0. A
      ' printed bill of an open account stores Impressa, NumeroCupom, Total (with the service) and
      ' the people count on the account.
      Dim Impresso, Impressora As String
      Dim Imprimiu As Boolean = False
      Dim Tamfont, Salto As Integer

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 5
      ' An omitted DataCupom arrives as Nothing, which for Date equals Date.MinValue, so the bill
      ' is dated and timed now.
      If DataCupom = Date.MinValue Then DataCupom = Date.Now

      ' Loads the cashier place's printer, font and page settings into the locals and fields. If
      ' that place has EnviarRelatorio off, nothing is built, printed or saved, and the account is
      ' not touched.
      If SelecionaImpressora(kLocalCaixa, 1, Impresso, Impressora, Tamfont, Salto, 0, NumeroCupom, kRelatCupom) Then
         Dim cn As OleDbConnection = Nothing
         Try
            If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
               ' Each of these defaults is used when Parametros has no Id 1 row: company name
               ' shown, waiter hidden, items summed, layout 0 and no closing message.
               Dim bNomeEmpresaNoCupom As Boolean = True
               Dim bNomeGarcomNoCupom As Boolean = False
               Dim ContaAnalitica As Boolean = False
               Dim ModeloCupom As Integer = 0
               Dim MensagemCupom As String = String.Empty
               Dim Especificacao As String
               Dim Dr As OleDbDataReader
               Dim Dt As DataTable
               Dim MensCupom As String = String.Empty
               Dim Total As Decimal = 0
               Dim Servico As Decimal = 0
               Dim Valor As Decimal
               Dim Horas, Minutos As Long
               Dim ChaveComanda As String = Nothing

               Especificacao = "SELECT ContaAnalitica, NomeEmpresaNoCupom, NomeGarcomNoCupom, ModeloCupom, MensagemCupom FROM Parametros WHERE Id = @Id"
               Dr = Oper_Dados.GetDataReader(cn, Especificacao, "@Id", 1)
               If Dr.Read Then
                  ContaAnalitica = Dr.Item("ContaAnalitica")
                  bNomeEmpresaNoCupom = Dr.Item("NomeEmpresaNoCupom")
                  bNomeGarcomNoCupom = Dr.Item("NomeGarcomNoCupom")
                  ModeloCupom = Converte.CToInt(Dr.Item("ModeloCupom"), 0)
                  MensagemCupom = Dr.Item("MensagemCupom").ToString.Trim()
               End If
               Dr.Close()

               ' The stay time counts only for an open account; a closed one has no start date left.
               If Id_Comanda = 0 Then TempoPermanencia(cn, DataCupom, Id_Conta, Horas, Minutos)
               ' For a reprint Horas and Minutos stay 0, because TempoPermanencia was skipped, so
               ' MontaCabecalhoCupom leaves the stay-time line out. GarcomMaiorIncidencia always
               ' counts the rows in the Comanda table for this account.
               MontaCabecalhoCupom(MensCupom, ModeloCupom, NomeConta, NumeroCupom, Horas, Minutos, bNomeEmpresaNoCupom,
                                   bNomeGarcomNoCupom, GarcomMaiorIncidencia(Id_Conta, cn), DataCupom)

               ' Itens da Conta: analytic bill lists each row; otherwise summed per product, price
               ' and service rate. A reprint takes only the rows of that closing (Id_Comanda).
               Especificacao = "WHERE c.Controle <> '*' AND c.Id_Conta = @Id_Conta "
               ' Filtering by Id_Comanda limits a reprint to the rows of that closing. Without it,
               ' every live row of the account in the chosen table would be listed.
               If Id_Comanda > 0 Then
                  Especificacao &= "AND c.Id_Comanda = @Id_Comanda "
                  ChaveComanda = "@Id_Comanda"
               End If
               If ContaAnalitica Then
                  Especificacao = "SELECT c.Id_Produto, c.Quantidade, c.Preco, c.TaxaServico, p.Nome " &
                                  "FROM " & TabelaComanda & " AS c INNER JOIN Produtos AS p ON c.Id_Produto = p.Id_Produto " &
                                  Especificacao & "ORDER BY c.Id"
               Else
                  Especificacao = "SELECT c.Id_Produto, SUM(c.Quantidade) AS Quantidade, c.Preco, c.TaxaServico, p.Nome " &
                                  "FROM " & TabelaComanda & " AS c INNER JOIN Produtos AS p ON c.Id_Produto = p.Id_Produto " &
                                  Especificacao & "GROUP BY c.Id_Produto, c.Preco, c.TaxaServico, p.Nome " &
                                  "ORDER BY c.Id_Produto"
               End If
               ' ChaveComanda stays Nothing unless a closing id was given. So the second parameter
               ' name is supplied only when the query actually contains @Id_Comanda.
               Dt = Oper_Dados.GetDataTable(cn, Especificacao, "@Id_Conta", Id_Conta, ChaveComanda, Id_Comanda)
               For Each row As DataRow In Dt.Rows
                  ' Valor is passed ByRef, and MontaDetalheCupom recomputes it from the same row,
                  ' so Total adds the amount that was actually printed. Service is rounded per row
                  ' before it is summed. For example, 12.35 at a 10% rate gives 1.235, which
                  ' Math.Round's default to-even rounding turns into 1.24.
                  Valor = Math.Round(Converte.CToDec(row("Quantidade")) * Converte.CToDec(row("Preco")), 2)
                  MontaDetalheCupom(MensCupom, row, ModeloCupom, Valor)
                  Total = Total + Valor
                  Servico = Servico + Math.Round(Valor * Converte.CToDec(row("TaxaServico")) / 100, 2)
               Next
               Dt.Dispose()
               ' Total still excludes the service here. MontaTotalCupom adds Servico for display,
               ' but only inside its own copy, because the argument is passed by value.
               MontaTotalCupom(MensCupom, ModeloCupom, Total, Servico, QuantidadePessoas, MensagemCupom, Adiantamento)
               SaltaLinha(MensCupom, Salto)

               ' gbPrintModovb6 chooses between the two printing routines. Both receive the page
               ' fields that SelecionaImpressora just loaded for this terminal.
               If m_Inicial.gbPrintModovb6 Then
                  ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
                  Imprimiu = PrintVB6.Imprime(MensCupom, Impresso, Impressora, Tamfont, _FontStyle,
                                              _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
               Else
                  Imprimiu = Imprime.PrintDocumento(MensCupom, Impresso, Impressora, Tamfont,
                                                    _NomePapel, _MargemSuperior, _MargemEsquerda, _LarguraPapel,
                                                    _AlturaPapel, _MargemInferior, _ModoImpressao,
                                                    _FontStyle, _GraphicsUnit)
               End If

               ' grava a impressao do cupom (a reimpressão de conta encerrada não mexe na conta atual)
               If Imprimiu AndAlso Id_Comanda = 0 Then
                  ' The total stored on the account includes the service, so 100.00 of items plus
                  ' 10.00 of service stores 110.00. Setting FecharConta to False clears any
                  ' closing request on the account.
                  Especificacao = "UPDATE Contas SET Impressa = True, FecharConta = False, NumeroCupom = @NumeroCupom, Total = @Total, QuantPessoas = @QuantPessoas WHERE Id_Conta = @Id_Conta"
                  Using ParamCollection As New OleDbCommand
                     With ParamCollection
                        .Connection = cn
                        .Parameters.AddWithValue("@NumeroCupom", NumeroCupom)
                        ' The total is bound as Currency, not through AddWithValue, so the decimal
                        ' keeps the OleDb currency type. The other values take their types from
                        ' the arguments.
                        .Parameters.Add("@Total", OleDbType.Currency, 8, "Total").Value = Total + Servico
                        .Parameters.AddWithValue("@QuantPessoas", QuantidadePessoas)
                        .Parameters.AddWithValue("@Id_Conta", Id_Conta)
                        Oper_Dados.ExecutaSQL(ParamCollection, Especificacao, True)
                     End With
                  End Using
               End If
            End If
         Catch ex As Exception
            MessageBox.Show(ex.Message, "Relatorios.EmiteCupomConta")
         Finally
            cn.Close()
         End Try
      End If
   End Sub

   ''' <summary>
   ''' Appends one item to the bill text in the chosen layout and returns its amount through Valor.
   ''' Because of On Error Resume Next, a failing step is skipped and the following steps still run
   ''' with whatever values they have.
   ''' </summary>
   Private Sub MontaDetalheCupom(ByRef Texto As String,
                                 ByVal row As DataRow,
                                 ByVal ModeloCupom As Integer,
                                 ByRef Valor As Decimal)
      On Error Resume Next
      Dim vlrUnitario As Decimal
      Dim quant As Double
      Dim Quantidade As String
      Dim LinhaDetalhe As String
      Dim myRow As DataRow

      ' Reading Quantidade as Double and Preco as Decimal relies on those column types. The
      ' product, rounded to 2 places, overwrites the caller's Valor.
      quant = row.Field(Of Double)("Quantidade")
      vlrUnitario = row.Field(Of Decimal)("Preco")
      Valor = quant * Convert.ToDouble(vlrUnitario)
      Valor = Math.Round(Valor, 2)
      ' The quantity is judged by its text in the current culture. 0.35 prints as "0.35", which
      ' has 4 characters, so a 40-column bill switches that item to the kilo layout. The 32-column
      ' layout is never switched.
      Quantidade = quant.ToString.Trim
      If Quantidade.Length > 3 AndAlso Not (ModeloCupom = kMod32Colunas) Then
         ModeloCupom = kModVendaKilo
      End If

      myRow = row
      If ModeloCupom = kModUmaLinha Then
         ' The line is 3 + 1 + 21 + 6 + 9 = 40 columns: quantity, a space, name, unit price and
         ' amount. Only quantities of up to three characters reach this branch.
         LinhaDetalhe = FormatoNum(quant, 3) & Space(1) & FormatoStr(myRow("Nome"), 21) & FormatoMoney(vlrUnitario, 6) & FormatoMoney(Valor, 9)
         MontaTexto(Texto, LinhaDetalhe)
      ElseIf ModeloCupom = kModDuasLinhas OrElse ModeloCupom = kModVendaKilo Then
         ' A fractional quantity leaves four blank columns in front of the name. Its value is then
         ' printed on the second line instead.
         If Quantidade.Length > 3 Then
            LinhaDetalhe = Space(4) & FormatoStr(myRow("Nome"), 25)
         Else
            Quantidade = FormatoNum(quant, 3)
            LinhaDetalhe = Quantidade & Space(1) & FormatoStr(myRow("Nome"), 25)
         End If
         ' A quantity of exactly 1 fits its amount on the name line: 4 + 25 + 1 + 10 = 40 columns.
         ' Any other quantity gets a second line of the form "quantity x price", followed by the
         ' amount.
         If quant = 1 Then
            LinhaDetalhe += Space(1) & FormatoMoney(Valor, 10)
            MontaTexto(Texto, LinhaDetalhe)
         Else
            MontaTexto(Texto, LinhaDetalhe)
            LinhaDetalhe = Space(4) &
                           FormatoStr(quant & " x " & FormatoMoney(myRow("Preco"), 10), 25) &
                           Space(1) &
                           FormatoMoney(Valor, 10)
            MontaTexto(Texto, LinhaDetalhe)
         End If
      ElseIf ModeloCupom = kMod32Colunas Then
         ' The 32-column layout always uses two lines. The first holds the untruncated name. The
         ' second holds 4 + 17 + 1 + 10 = 32 columns of quantity, price and amount.
         LinhaDetalhe = Space(1) & row("Nome").ToString()
         MontaTexto(Texto, LinhaDetalhe)
         LinhaDetalhe = Space(4) & FormatoStr(quant & " x " & FormatoMoney(myRow("Preco"), 8), 17) & Space(1) & FormatoMoney(Valor, 10)
         MontaTexto(Texto, LinhaDetalhe)
      End If
      myRow = Nothing
   End Sub

   ''' <summary>
   ''' Appends the totals block, the advance and change, the per-person split, the custom message
   ''' and the footer. Amount columns assume 40-column lines with titles after column 19, or
   ''' 32-column lines with titles after column 11 for kMod32Colunas.
   ''' </summary>
   Private Sub MontaTotalCupom(ByRef Texto As String,
                               ByVal ModeloCupom As Integer,
                               ByVal Total As Decimal,
                               ByVal Servico As Decimal,
                               ByVal QuantPessoas As Integer,
                               ByVal MensagemCupom As String,
                               ByVal Adiantamento As Decimal)
      On Error Resume Next
      Dim nCol, TamJuntado, tamCentro As Integer
      Dim Linha As String = String.Empty

      TamJuntado = 40
      nCol = 19
      tamCentro = 0
      If ModeloCupom = kMod32Colunas Then
         TamJuntado = 32
         nCol = 11
      End If
      Dim Traco As String = New String("-", TamJuntado)
      MontaTexto(Texto, Traco)
      ' A service below one cent counts as none. The consumption and service lines are then left
      ' out, and Total stays the plain item sum.
      If Servico > 0.009 Then
         MontaTexto(Texto, Space(nCol) & My.Resources.R01_TIT_CONSUMO.Trim & Space(2) & FormatoMoney(Total, 10))
         MontaTexto(Texto, Space(nCol) & My.Resources.R01_TIT_SERVICO.Trim & Space(2) & FormatoMoney(Servico, 10))
         Total = Total + Servico
      End If
      Dim TituloTotal As String = My.Resources.R01_TIT_TOTAL.Trim & Space(1) & _SimboloMoeda & ":"
      ' This right-aligns the total title with the lines above, which assume a 9-character title.
      ' A 12-character title gives nCol = 19 + 9 - 12 = 16, and 16 + 12 + 2 + 10 still makes 40
      ' columns.
      nCol = nCol + 9 - TituloTotal.Length
      MontaTexto(Texto, Space(nCol) & TituloTotal & Space(2) & FormatoMoney(Total, 10))
      ' The advance is taken off the total. A positive rest is labelled as the amount to pay, and
      ' zero or less as change. For example, a total of 80.00 with 100.00 received prints 20.00
      ' under the change title, right-aligned within 8 characters.
      If Adiantamento > 0.009 Then
         Total = Total - Adiantamento
         If Total > 0 Then
            Linha = My.Resources.R01_TIT_A_PAGAR.Trim & Space(1)
         ElseIf Total <= 0 Then
            Dim TamTroco As Integer
            Dim TituloTroco As String = My.Resources.R01_TIT_TROCO.Trim
            TamTroco = 8 - TituloTroco.Length
            If TamTroco > 0 Then
               TituloTroco = Space(TamTroco) & TituloTroco
            End If
            Linha = TituloTroco & Space(1)
         End If
         ' On 32 columns the received amount and the rest go on separate lines. On 40 columns they
         ' share a single line.
         If ModeloCupom = kMod32Colunas Then
            MontaTexto(Texto, My.Resources.R01_TIT_RECEBIDO.Trim & FormatoMoney(Adiantamento, 10))
            Linha &= FormatoMoney(Math.Abs(Total), 10)
            MontaTexto(Texto, Linha)
         Else
            Linha = My.Resources.R01_TIT_RECEBIDO.Trim & FormatoMoney(Adiantamento, 10) & Space(2) & Linha & FormatoMoney(Math.Abs(Total), 10)
            MontaTexto(Texto, Linha)
         End If
      End If
      ' The split uses the total left after any advance, so 90.00 for 3 people prints 30.00 each.
      ' It is skipped for a single person or when nothing is left to pay.
      If QuantPessoas > 1 AndAlso Total > 0.009 Then
         Linha = String.Format("[ {0}/{1} = {2} {3} ]",
                               FormatoMoney(Total, 4),
                               QuantPessoas,
                               FormatoMoney(Math.Round(Total / QuantPessoas, 2), 4),
                               My.Resources.R01_TIT_CADA.Trim)
         ' Centres the split line between dashes. The "/" result is rounded to even when stored as
         ' Integer. A 27-character line on 40 columns gives 13 / 2 = 6.5, stored as 6, so 27 + 12
         ' = 39 and one extra dash is appended to reach 40.
         tamCentro = (TamJuntado - Linha.Length) / 2
         If Linha.Length + 2 * tamCentro < TamJuntado Then
            Linha &= "-"
         End If
         Linha = New String("-", tamCentro) & Linha & New String("-", tamCentro)
         MontaTexto(Texto, Linha)
         MontaTexto(Texto, Traco)
      Else
         MontaTexto(Texto, Traco)
      End If
      If MensagemCupom <> "" Then
         ' The message ">---<" is never printed as text. It becomes five skipped lines closed by a
         ' dash line.
         If MensagemCupom = ">---<" Then
            SaltaLinha(Texto, 5)
            MontaTexto(Texto, Traco)
         Else
            MontaTexto(Texto, FormatoStr(MensagemCupom, TamJuntado))
            MontaTexto(Texto, Traco)
         End If
      End If
      MontaTexto(Texto, CentraStr(My.Resources.R01_TIT_OBRIG_PELA_PREFER.Trim, TamJuntado))
      MontaTexto(Texto, Traco)
      Linha = "sistema www.fendeza.com.br"
      Linha = Linha.Replace("www.", String.Empty)
      ' The footer line is indented by one column on the 32-column layout and by five columns
      ' otherwise.
      If ModeloCupom = kMod32Colunas Then
         Linha = Space(1) & Linha
      Else
         Linha = Space(5) & Linha
      End If
      MontaTexto(Texto, Linha)
   End Sub

   ''' <summary>
   ''' Appends the bill header: optional company name, the no-fiscal-value title, the date and
   ''' number line, the account, the stay time, the optional waiter name and the column heading for
   ''' the layout. Because of On Error Resume Next, a failing step is skipped rather than stopping
   ''' the header.
   ''' </summary>
   Private Sub MontaCabecalhoCupom(ByRef Texto As String,
                                   ByVal ModeloCupom As Integer,
                                   ByVal NomeConta As String,
                                   ByVal NumeroCupom As Integer,
                                   ByVal Hora As Long,
                                   ByVal Minutos As Long,
                                   ByVal bNomeEmpresaNoCupom As Boolean,
                                   ByVal bNomeGarcomNoCupom As Boolean,
                                   ByVal NomeGarcom As String,
                                   ByVal DataCupom As Date)
      On Error Resume Next
      Dim TamJuntado As Integer = 40
      Dim cabecalho As String
      Dim DataHoraImp As String
      Dim LinhaConta As String
      Dim LinhaTempo As String
      Dim Quant_espaco As Integer
      Dim nomeEmpresaN As String

      If ModeloCupom = kMod32Colunas Then                                      'small receipt
         TamJuntado = 32                                                       'allow 32 character
         DataHoraImp = Oper_Diversas.DataStr(DataCupom, True, True, False)
         Quant_espaco = 2
         ' For en-US the gap before the number grows by 16 minus the length of the date text. A
         ' 13-character date gives 2 + 3 = 5 spaces, so "N.:" stays in a fixed column whatever the
         ' date length.
         If m_Inicial.gs_language = "en-US" Then
            Quant_espaco += 16 - DataHoraImp.Length
         End If
         ' FormatoEsqZero pads the number to four digits, so 37 prints as 0037. Wider numbers are
         ' not cut, and RetornaNumeroRelatorio keeps cupom numbers within four digits.
         DataHoraImp = My.Resources.R01_TIT_DATA.Trim & Space(1) & DataHoraImp & Space(Quant_espaco) & "N.: " & FormatoEsqZero(NumeroCupom, 4)
         LinhaConta = My.Resources.R01_TIT_CONTA.Trim & Space(1) & FormatoStr(NomeConta, 25)
         LinhaTempo = My.Resources.R01_TIT_PERMANENCIA.Trim & Space(1) & Hora.ToString & " h. " & Minutos.ToString & " min."
         NomeGarcom = FormatoStr(NomeGarcom, 24)
      Else
         TamJuntado = 40
         DataHoraImp = Oper_Diversas.DataStr(DataCupom, True, False, False)
         Quant_espaco = 7
         If m_Inicial.gs_language = "en-US" Then
            Quant_espaco += 19 - DataHoraImp.Length
         End If
         DataHoraImp = My.Resources.R01_TIT_DATA.Trim & Space(1) & DataHoraImp & Space(Quant_espaco) & "N.: " & FormatoEsqZero(NumeroCupom, 4)
         LinhaConta = My.Resources.R01_TIT_CONTA.Trim & Space(1) & FormatoStr(NomeConta, 25)
         LinhaTempo = My.Resources.R01_TIT_TEMPO_PERMANENCIA.Trim & Space(1) & Hora.ToString & " h. " & Minutos.ToString & " min."
         NomeGarcom = FormatoStr(NomeGarcom, 32)
      End If

      Dim traco As String = New String("-", TamJuntado)

      If bNomeEmpresaNoCupom Then
         If Not (m_Inicial.gsNomeEmpresa.Trim = String.Empty) Then      'pegar o nome da Razão Social da Empresa
            nomeEmpresaN = m_Inicial.gsNomeEmpresa.TrimEnd
            ' The company name is cut to the layout width rather than wrapped, so a long name
            ' loses its end.
            If nomeEmpresaN.Length > TamJuntado Then
               nomeEmpresaN = nomeEmpresaN.Substring(0, TamJuntado)
            End If
            MontaTexto(Texto, nomeEmpresaN)
         End If
      End If
      MontaTexto(Texto, traco)
      cabecalho = CentraStr(My.Resources.R01_TIT_SEM_VALOR_FISCAL.Trim, TamJuntado)
      MontaTexto(Texto, cabecalho)
      MontaTexto(Texto, DataHoraImp)
      MontaTexto(Texto, LinhaConta)
      ' The stay-time line appears only once some time has passed. A reprint always arrives with 0
      ' hours and 0 minutes.
      If Minutos > 0 OrElse Hora > 0 Then
         MontaTexto(Texto, LinhaTempo)
      End If
      If bNomeGarcomNoCupom Then
         MontaTexto(Texto, My.Resources.R01_TIT_GARCOM.Trim & Space(1) & NomeGarcom)
      End If
      MontaTexto(Texto, traco)

      ' This model is the one read from settings, not the per-item kilo switch made in
      ' MontaDetalheCupom. Layout 3 therefore shares the two-line heading.
      If ModeloCupom = kModUmaLinha Then
         MontaTexto(Texto, My.Resources.R01_TIT_CABECALHO_1.Trim)
      ElseIf ModeloCupom = kModDuasLinhas Or ModeloCupom = kModVendaKilo Then
         MontaTexto(Texto, My.Resources.R01_TIT_CABECALHO_2.Trim)
      ElseIf ModeloCupom = kMod32Colunas Then
         MontaTexto(Texto, Space(1) & My.Resources.R01_TIT_CABECALHO_3.Trim)
      End If
      MontaTexto(Texto, traco)
   End Sub

   ''' <summary>
   ''' Returns the name of the waiter with the most live Comanda rows on the account, cut to 32
   ''' characters. It returns "NENHUM" when no row has an Id_Garcom. Errors are shown, and whatever
   ''' result was reached so far is returned.
   ''' </summary>
   Private Function GarcomMaiorIncidencia(ByVal Id_Conta As Integer,
                                          ByRef cn As OleDbConnection) As String
      Dim Resultado As String = "NENHUM"
      Dim sSql As String
      Dim dr As OleDbDataReader
      Dim Id_Garcom As Integer
      Dim MaiorQuant As Integer
      Dim Quantidade As Integer

      Try
         sSql = "SELECT Id_Garcom, COUNT(Id_Garcom) AS Quantidade " &
                "FROM Comanda " &
                "WHERE Controle <> '*' AND Id_Garcom <> 0 AND Id_Conta = @Id_Conta " &
                "GROUP BY Id_Garcom " &
                "ORDER BY Id_Garcom DESC"
         dr = Oper_Dados.GetDataReader(cn, sSql, "@Id_Conta", Id_Conta)
         MaiorQuant = 0
         Id_Garcom = 0
         Quantidade = 0

         ' The strict > keeps the first of equal counts. Because rows come ordered by Id_Garcom
         ' descending, a tie goes to the higher id: Id_Garcom 3 and 7 with four rows each yields
         ' 7.
         While dr.Read
            Quantidade = Converte.CToInt(dr.Item("Quantidade"), 0)
            If Quantidade > MaiorQuant Then
               MaiorQuant = Quantidade
               Id_Garcom = Converte.CToInt(dr.Item("Id_Garcom"), 0)
            End If
         End While
         dr.Close()
         If Id_Garcom > 0 Then
            sSql = "SELECT Nome FROM Garcons WHERE Id_Garcom = @Id_Garcom"
            dr = Oper_Dados.GetDataReader(cn, sSql, "@Id_Garcom", Id_Garcom)
            If dr.Read Then
               Resultado = dr.Item("Nome").ToString.Trim()
               If Resultado.Length > 32 Then
                  Resultado = Resultado.Substring(0, 32)
               End If
            End If
            dr.Close()
         End If
      Catch ex As Exception
         MessageBox.Show(ex.Message, "Relatorios.GarcomMaiorIncidencia")
      End Try
      Return Resultado
   End Function

   '----------------------------------------------------------------------------------------------------
   '---------------------------- PEDIDO DE PRODUTOS ------------------------------------------------------
   '----------------------------------------------------------------------------------------------------
   Public Sub EnviaPedidoProdutos(ByVal Id_Conta As Integer,
                                  ByVal NomeConta As String,
                                  ByVal Id_Garcom As Integer,
                                  ByVal NomeGarcom As String,
                                  Optional ByVal bShowMsgPedidoNaoEnviado As Boolean = True,
                                  Optional ByVal Origem As Integer = 1)
      '-- Origem=0 ====== Pedido de Produtos que vai para o  Monitor do jogo de produtos.
      '-- Origem=1 ====== todo pedido

      Dim cn As OleDbConnection = Nothing
      ' Splits the account's pending rows into one order per place, in Id_Local then Id order. For
      ' each place, SelecionaImpressora draws an order number and sets OndeEnviarPedido: 0 print,
      ' 1 monitor only, 2 both. Printing, monitor rows and Comanda updates follow from that value.
      ' A summary of sent, monitor-only and refused orders is collected in MensPedidoNaoEnviado.
      If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
         Dim AgoraImpressao As Date
         Dim AcumularPedidos As Boolean = False                       'Acumula pedidos Locais
         Dim MontaCabecalhoProduto As Boolean                         'Imprime o pedido no local
         Dim NovoPedidoAgrupado As Boolean                            'Inicia novo pedido no local
         Dim SalvarPedidoMonit As Boolean                             'Salva p/ pedido do monitor
         Dim SalvarPedidoNaoEnviado As Boolean                        'Salva pedido somente no monitor
         Dim drLido As OleDbDataReader
         Dim dtPedido As DataTable
         Dim dtNewPedido As DataTable
         Dim Localimpressora As String
         Dim LocalFonte As String
         Dim Localtamfont As Integer
         Dim Localsaltofinal As Integer
         Dim LocalNumero As Integer                                   'Local para o qual o pedido é replicado
         Dim LocalIdPedido As Integer
         Dim NomeLocal As String
         Dim OndeEnviarPedido As Integer
         Dim MensPedidoNaoEnviado As String
         Dim TextoPedido As String
         Dim ToothAtual As String
         Dim Local_Ant As Integer
         Dim drOneRow As DataRow
         Dim NumeroPedido As Integer
         Dim Especificacao As String
         Dim FiltroControle As String

         '=======================================================
         AcumularPedidos = False
         Especificacao = "SELECT AcumularPedidos, ModeloPedido " &
                         "FROM Parametros " &
                         "WHERE Id = 1"
         drLido = Oper_Dados.GetDataReader(cn, Especificacao)
         If drLido.Read Then
            ' AcumularPedidos decides whether consecutive rows of the same place share one order
            ' or each row gets its own. See the negation at the end of the loop.
            AcumularPedidos = drLido.Item("AcumularPedidos")
            miModeloPedido = drLido.Item("ModeloPedido")
         End If
         drLido.Close()
         '=======================================================
         MensPedidoNaoEnviado = String.Empty
         ToothAtual = String.Empty
         Localimpressora = "Generic / Text Only"
         LocalFonte = "Courier New"
         Localtamfont = 8
         Localsaltofinal = 3
         '=================================================================================================================
         Especificacao = "SELECT c.Id, c.Id_Produto, c.Quantidade, c.Preco, c.ObservPedido, p.Nome AS NomeProduto, u.Unidade, p.Id_Local, c.Controle " &
                         "FROM Comanda AS c INNER JOIN (Produtos AS p INNER JOIN Unidade_Medidas AS u ON u.Id_Un = p.Id_Un) ON p.Id_Produto = c.Id_Produto " &
                         "WHERE {0}(c.PedidoPendente AND c.Id_Conta = @Id_Conta) " &
                         "ORDER BY p.Id_Local, c.Id"   'ordenação pelo campo Id ao invés da ordem alfabética

         FiltroControle = String.Empty
         If Origem > 0 Then
            FiltroControle = "(c.Controle = '.' OR c.Controle = ':') AND " 'SÓ IMPRIME o pedido que o garçom fez ('.') ou o pedido com intenção de 'SÓ IMPRIMIR' (':')
         End If

         ' With Origem 0 the {0} slot is left empty, so every pending row of the account is read
         ' whatever its Controle.
         Especificacao = String.Format(Especificacao, FiltroControle)
         dtPedido = Oper_Dados.GetDataTable(cn, Especificacao, "@Id_Conta", Id_Conta)

         '************************************************************************************************************
         LocalNumero = 0
         NomeLocal = String.Empty
         OndeEnviarPedido = 0
         TextoPedido = String.Empty
         NumeroPedido = 0

         AgoraImpressao = Now
         Local_Ant = 0                       'Local anterior
         LocalIdPedido = 0

         NovoPedidoAgrupado = True
         MontaCabecalhoProduto = False
         SalvarPedidoMonit = False
         SalvarPedidoNaoEnviado = False

         ' Seeding the marker with the first row's place keeps the first row from being treated as
         ' a place change. The first order is still opened because NovoPedidoAgrupado starts True.
         If dtPedido.Rows.Count > 0 Then
            Local_Ant = dtPedido.Rows(0).Field(Of Integer)("Id_Local")
            LocalIdPedido = Local_Ant
         End If
         '-----------------------------------------------------------------------------------------------------------
         dtNewPedido = New DataTable
         ' dtNewPedido collects the Id, quantity and name of each row in the current order.
         ' SalvaDadosPedido later updates each row by Id and lists its quantity and name.
         dtNewPedido.Columns.Add("Id", GetType(Integer))
         dtNewPedido.Columns.Add("Quantidade", GetType(Double))
         dtNewPedido.Columns.Add("NomeProduto", GetType(String))

         For Each row As DataRow In dtPedido.Rows
            Local_Ant = row.Field(Of Integer)("Id_Local")

            ' A place change closes the current order. A printing place prints it and saves it
            ' inside ImprimePedido. A monitor-only place has its rows saved as sent directly. Rows
            ' of a refused place were never collected, so nothing is saved for them.
            If Not (Local_Ant.Equals(LocalIdPedido)) Then
               '----------------------------------------------------------------------------- Desmembrar Pedido nos Locais (local=pedido)
               If MontaCabecalhoProduto Then
                  If dtNewPedido.Rows.Count > 0 Then
                     ImprimePedido(cn, dtNewPedido, TextoPedido, Localimpressora, LocalFonte, Localtamfont, Localsaltofinal,
                                   NumeroPedido, NomeLocal, MensPedidoNaoEnviado, AgoraImpressao, OndeEnviarPedido)
                     ' A place with Id_ReplicarPedido set gets a copy of the text just printed.
                     ' The replica messages collect in ToothAtual and are appended to the summary
                     ' at the end.
                     If LocalNumero > 0 Then
                        ReplicaPedido(LocalNumero, TextoPedido, NumeroPedido, ToothAtual, NomeLocal)
                        ToothAtual &= vbNewLine
                     End If
                  End If
               ElseIf SalvarPedidoNaoEnviado AndAlso dtNewPedido.Rows.Count > 0 Then
                  SalvaDadosPedido(cn, dtNewPedido, NumeroPedido, AgoraImpressao, MensPedidoNaoEnviado, False, ".")
               End If
               LocalIdPedido = Local_Ant
               TextoPedido = String.Empty
               dtNewPedido.Clear()
               NovoPedidoAgrupado = True
            End If
            If NovoPedidoAgrupado Then
               AgoraImpressao = Now

               ' Resetting the number to 0 makes SelecionaImpressora draw a fresh order number.
               ' The timestamp taken just above is shared by every row of this order.
               NumeroPedido = 0
               If SelecionaImpressora(kLocalIdent, Local_Ant, Localimpressora, LocalFonte, Localtamfont, Localsaltofinal, 0, NumeroPedido, kRelatPedido, NomeLocal, OndeEnviarPedido, LocalNumero) Then
                  ' OndeEnviarPedido 0 or 2 builds printed text, and 1 or 2 sends rows to the
                  ' monitor. Value 1 alone also marks the order as not printed, so its rows are
                  ' saved without printing.
                  If Not OndeEnviarPedido.Equals(0) AndAlso Not OndeEnviarPedido.Equals(2) Then
                     MontaCabecalhoProduto = False
                  Else
                     MontaCabecalhoProduto = True
                  End If
                  If Not OndeEnviarPedido.Equals(1) AndAlso Not OndeEnviarPedido.Equals(2) Then
                     SalvarPedidoMonit = False
                  Else
                     SalvarPedidoMonit = True
                  End If

                  SalvarPedidoNaoEnviado = OndeEnviarPedido.Equals(1)
                  If SalvarPedidoNaoEnviado AndAlso MensPedidoNaoEnviado.Equals(String.Empty) Then
                     MensPedidoNaoEnviado = "Somente no Monitor: " & vbNewLine & vbNewLine
                  End If

                  If MontaCabecalhoProduto Then
                     CabecalhoPedido(TextoPedido, NumeroPedido, NomeLocal, NomeConta, Id_Garcom, NomeGarcom, AgoraImpressao)       'carrega conteúdo do cabeçalho na variável: TextoPedido
                  End If
                  NovoPedidoAgrupado = False
               Else
                  MontaCabecalhoProduto = False
                  ' Each row of the refused place asks again; its line is added once.
                  Dim LinhaNaoEnviado As String = String.Format(My.Resources.R02_MSG_PEDIDO_NAO_ENVIADO.Trim, NomeLocal) & vbNewLine
                  If Not MensPedidoNaoEnviado.Contains(LinhaNaoEnviado) Then MensPedidoNaoEnviado &= LinhaNaoEnviado
                  Continue For
               End If
            End If

            ' Printed orders get one detail block per row. Monitor-only orders skip the text
            ' entirely.
            If MontaCabecalhoProduto Then
               DetalhePedido(TextoPedido, row("Quantidade").ToString, row("Unidade").ToString, row("NomeProduto").ToString, row("ObservPedido").ToString)       'carrega conteúdo do produto na Variável: TextoPedido
            End If

            ' Only rows with Controle '.' go to the monitor. Rows with ':' were already sent there
            ' before their print failed, so they are not sent twice.
            If SalvarPedidoMonit AndAlso row("Controle").ToString.Equals(".") Then
               SalvarPedidoMonitor(cn, CInt(row("Id")), CInt(row("Id_Produto")), Local_Ant, Id_Conta, NumeroPedido, NomeLocal, NomeConta, NomeGarcom, row("NomeProduto").ToString, row("Quantidade").ToString, Converte.CToDec(row("Preco")), row("Unidade").ToString, row("ObservPedido").ToString, AgoraImpressao)
            End If

            drOneRow = dtNewPedido.NewRow
            drOneRow("Id") = row("Id")
            drOneRow("Quantidade") = row("Quantidade")
            drOneRow("NomeProduto") = row("NomeProduto")
            dtNewPedido.Rows.Add(drOneRow)

            ' Without accumulation the marker is negated, so the next row's place never equals it
            ' and every row closes its own order. For example, two rows for place 5 produce two
            ' orders with separate numbers.
            If Not AcumularPedidos Then
               LocalIdPedido = -LocalIdPedido
            End If
         Next

         ' The last order is closed the same way after the loop. The difference is that any order
         ' not printed is saved as sent here, regardless of the monitor flags.
         If dtNewPedido.Rows.Count > 0 Then
            If MontaCabecalhoProduto Then
               ImprimePedido(cn, dtNewPedido, TextoPedido, Localimpressora, LocalFonte, Localtamfont, Localsaltofinal,
                             NumeroPedido, NomeLocal, MensPedidoNaoEnviado, AgoraImpressao, OndeEnviarPedido)
               If LocalNumero > 0 Then
                  ReplicaPedido(LocalNumero, TextoPedido, NumeroPedido, ToothAtual, NomeLocal)
               End If
            Else
               SalvaDadosPedido(cn, dtNewPedido, NumeroPedido, AgoraImpressao, MensPedidoNaoEnviado, False, ".")
            End If
         End If

         cn.Close()

         ' The summary is built even when bShowMsgPedidoNaoEnviado is False. Only the message box
         ' is skipped.
         If Not MensPedidoNaoEnviado.Equals(String.Empty) Then
            If bShowMsgPedidoNaoEnviado Then
               If LocalNumero > 0 Then
                  MensPedidoNaoEnviado &= ToothAtual
               End If
               MessageBox.Show(MensPedidoNaoEnviado,
                               My.Resources.R02_TIT_PEDIDOS,
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Information)
            End If
         End If

      End If
   End Sub

   ''' <summary>
   ''' Appends the order header: a centred number-and-place line, the account with date or time, an
   ''' optional waiter line and a dash line, all sized by miModeloPedido. NomeLocal is ByRef, so
   ''' cutting it to 20 or 16 characters also changes the caller's name used later in messages and
   ''' by ReplicaPedido.
   ''' </summary>
   Private Sub CabecalhoPedido(ByRef Texto As String,
                               ByVal NumeroPedido As Integer,
                               ByRef NomeLocal As String,
                               ByVal NomeConta As String,
                               ByVal Id_Garcom As Integer,
                               ByVal NomeGarcom As String,
                               ByVal Agora As DateTime)
      On Error Resume Next
      Dim TamJuntado As Integer = 40
      Dim TamLocal, TamGarcom As Integer
      Dim Cabecalho As String
      Dim Traco As String

      ' Atualizado em 05/02/2015

      TamJuntado = 40
      TamLocal = 20
      TamGarcom = 32
      If miModeloPedido = MOD_32_COLUNAS Then
         TamJuntado = 32
         TamLocal = 16
         TamGarcom = 24
      End If
      If NomeLocal.Length > TamLocal Then
         NomeLocal = NomeLocal.Substring(0, TamLocal)
      End If
      Dim tamCentro As Integer
      ' The order number is padded to five digits with FormatoEsqZero, the width order numbers
      ' reach before RetornaNumeroRelatorio restarts them.
      Cabecalho = Space(1) & String.Format(My.Resources.R02_TIT_PEDIDO_NUMERO_LOCAL, FormatoEsqZero(NumeroPedido, 5), NomeLocal) & Space(1)
      If Cabecalho.Length > TamJuntado Then
         Cabecalho = Cabecalho.Substring(0, TamJuntado)
      End If
      tamCentro = Cabecalho.Length
      ' Dashes on both sides centre the title. The +1 and the Integer rounding can give one column
      ' too many, which the cut below removes. A 24-character title on 40 columns gives 17 / 2 =
      ' 8.5, stored as 8 (to even), so 8 + 24 + 8 = 40. A 25-character title gives 8, so 41
      ' columns are cut to 40.
      tamCentro = (TamJuntado + 1 - tamCentro) / 2
      Cabecalho = New String("-", tamCentro) & Cabecalho & New String("-", tamCentro)
      If Cabecalho.Length > TamJuntado Then
         Cabecalho = Cabecalho.Substring(0, TamJuntado)
      End If
      MontaTexto(Texto, Cabecalho)

      ' On 40 columns the account is followed by the full date text. On 32 columns only the short
      ' time follows.
      If miModeloPedido = MOD_40_COLUNAS Then
         Cabecalho = FormatoStr(NomeConta, 25) & Space(1) & Oper_Diversas.DataStr(Agora, True, True, True)
      Else
         Cabecalho = FormatoStr(NomeConta, 25) & Space(2) & Agora.ToShortTimeString
      End If
      MontaTexto(Texto, Cabecalho)

      ' The waiter line appears only when an Id_Garcom is given, with the name cut to 32 or 24
      ' characters.
      If Id_Garcom <> 0 Then
         If NomeGarcom.Length > TamGarcom Then
            NomeGarcom = NomeGarcom.Substring(0, TamGarcom)
         End If
         MontaTexto(Texto, My.Resources.R01_TIT_GARCOM & Space(1) & NomeGarcom)
      End If
      Traco = New String("-", TamJuntado)
      MontaTexto(Texto, Traco)

   End Sub

   Private Sub DetalhePedido(ByRef Texto As String,
                             ByVal Quantidade As String,
                             ByVal Unidade As String,
                             ByVal NomeProduto As String,
                             ByVal ObsPedido As String)
      '## Imprimindo: <Quantidade> <Unidade> <Produto>
      '## Observação quebrada em linhas "com palavra inteira"
      Dim TamJuntado As Integer = 40
      Dim Tam As Integer = 6                              'Guarda o tamanho do campo Unidade para cortar
      Dim iQuantChar As Integer = 2                       'Guarda quantidade de carateres vazios entre Unidade e Produto
      Dim txtpedido As String

      '  Atualizado em 05/02/2015

      TamJuntado = 40
      Tam = 6
      iQuantChar = 2
      If miModeloPedido = MOD_32_COLUNAS Then
         TamJuntado = 32
         Tam = 2
         iQuantChar = 1
      End If
      ' The unit is cut to 6 characters, or 2 on 32 columns, so "UNIDADE" prints as "UNIDAD" and
      ' "KG" stays "KG".
      Unidade = Unidade.Trim
      If Tam > Unidade.Length Then
         Tam = Unidade.Length
      End If
      Unidade = Unidade.Substring(0, Tam)
      txtpedido = Quantidade.Trim() & Space(1) & Unidade & Space(iQuantChar) & NomeProduto.Trim()
      ' The whole item line is cut to the page width, so a long product name loses its end rather
      ' than wrapping.
      txtpedido = FormatoStr(txtpedido, TamJuntado)

      MontaTexto(Texto, txtpedido)
      Dim tamLinha As Integer

      ' The first observation line is 6 columns shorter to make room for the Obs title.
      ' RetiraLinha removes each printed piece from ObsPedido, so the loop ends once that text is
      ' empty.
      If ObsPedido.Length > 0 Then
         MontaTexto(Texto, My.Resources.R02_TIT_OBS.Trim() & Space(1) & RetiraLinha(ObsPedido, TamJuntado - 6))
         tamLinha = ObsPedido.Length
         While Not (tamLinha = 0)
            MontaTexto(Texto, RetiraLinha(ObsPedido, TamJuntado))
            tamLinha = ObsPedido.Length
         End While
      End If
      ' A dotted line of the full width separates one item from the next.
      MontaTexto(Texto, New String(".", TamJuntado))

   End Sub

   ''' <summary>
   ''' Prints one place's order and records the outcome in mensfinal. On success the rows are marked
   ''' sent (PedidoPendente False, Controle '.') and listed in the summary. On failure, a place that
   ''' also feeds the monitor (2) keeps its rows pending with ':', so a later call prints them again
   ''' without another monitor entry. A print-only place leaves its rows untouched and still
   ''' pending.
   ''' </summary>
   Private Sub ImprimePedido(ByRef cn As OleDbConnection,
                             ByRef dtnew As DataTable,
                             ByVal Texto As String,
                             ByVal Impressora As String,
                             ByVal Fonte As String,
                             ByVal TamanhoFonte As Integer,
                             ByVal SaltoFinal As Integer,
                             ByVal NumeroPedido As Integer,
                             ByVal NomeLocal As String,
                             ByRef mensfinal As String,
                             ByVal Agora As Date,
                             ByVal iOndeEnviarPedido As Integer)
      Dim Imprimiu As Boolean = False

      ' The blank lines at the end come from the place's SaltoFinalRelatorio, loaded by
      ' SelecionaImpressora.
      SaltaLinha(Texto, SaltoFinal)

      ' Olhamos se a variável do arquivo INI está setada com TRUE (print de forma antiga) ou FALSE (Windows).
      If m_Inicial.gbPrintModovb6 Then
         ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
         Imprimiu = PrintVB6.Imprime(Texto, Impressora, Fonte, TamanhoFonte, _FontStyle,
                                     _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
      Else
         Imprimiu = Imprime.PrintDocumento(Texto, Impressora, Fonte, TamanhoFonte,
                                         _NomePapel, _MargemSuperior, _MargemEsquerda, _LarguraPapel,
                                         _AlturaPapel, _MargemInferior, _ModoImpressao,
                                         _FontStyle, _GraphicsUnit)
      End If

      If Imprimiu Then
         mensfinal &= String.Format(My.Resources.R02_MSG_PEDIDO_ENVIADO_NUM_LOCAL.Trim, NomeLocal, FormatoNum(NumeroPedido, 5)) & vbNewLine
         '
         SalvaDadosPedido(cn, dtnew, NumeroPedido, Agora, mensfinal, False, ".")
         ' salva os dados na tabela Comanda somente se o pedido for pra impressão.
         '
         mensfinal &= vbNewLine
      Else
         mensfinal &= My.Resources.R02_MSG_PEDIDO_NAO_ENVIADO_IMPRESSORA
         If iOndeEnviarPedido = 2 Then
            ' An empty literal is passed as mensfinal, so the rows kept pending are not listed in
            ' the summary.
            SalvaDadosPedido(cn, dtnew, NumeroPedido, Agora, "", True, SINAL_SO_IMPRIMIR)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Runs one UPDATE per collected row, keyed by Comanda Id, stamping the pending flag, Controle,
   ''' order number and order time. For each row it also adds a "quantity - product" line to
   ''' mensfinal.
   ''' </summary>
   Private Sub SalvaDadosPedido(ByRef cn As OleDbConnection,
                                ByRef dtnew As DataTable,
                                ByVal NumeroPedido As Integer,
                                ByVal Agora As Date,
                                ByRef mensfinal As String,
                                Optional ByVal PedidoPendente As Boolean = False,
                                Optional ByVal Controle As String = ".")
      Dim sSql As String

      For Each row As DataRow In dtnew.Rows
         sSql = "UPDATE Comanda " &
                "SET PedidoPendente = @PedidoPendente, " &
                "Controle = @Controle, " &
                "NumeroPedido = @NumeroPedido, " &
                "DataPedido = @DataPedido " &
                "WHERE Id = @Id"
         Using ParamCollection As New OleDbCommand
            With ParamCollection
               .Connection = cn
               ' Typed parameters fix the OleDb types: a Boolean flag, a one-character Controle,
               ' an Integer number and a Date.
               .Parameters.Add("@PedidoPendente", OleDbType.Boolean, 1, "PedidoPendente").Value = PedidoPendente
               .Parameters.Add("@Controle", OleDbType.VarChar, 1, "Controle").Value = Controle
               .Parameters.Add("@NumeroPedido", OleDbType.Integer, 4, "NumeroPedido").Value = NumeroPedido
               .Parameters.Add("@DataPedido", OleDbType.Date, 8, "DataPedido").Value = Agora
               .Parameters.AddWithValue("@Id", row("Id"))
               Oper_Dados.ExecutaSQL(ParamCollection, sSql, True)
            End With      'ParamCollection
         End Using
         mensfinal &= My.Resources.R02_TIT_QUANTIDADE.Trim &
                        Space(1) &
                        row("Quantidade").ToString &
                        " - " &
                        row("NomeProduto").ToString &
                        Environment.NewLine
      Next
   End Sub

   ''' <summary>
   ''' Prints a copy of an order at place idlocal_ReplicarPedido. Passing a non-zero NumeroPedido
   ''' keeps SelecionaImpressora from drawing a new number, so the copy carries the original number.
   ''' Only places set to print (0 or 2) get the copy, after the place name in the header is swapped
   ''' and a replica banner is added.
   ''' </summary>
   Private Sub ReplicaPedido(ByVal idlocal_ReplicarPedido As Integer,
                             ByVal Texto As String,
                             ByVal NumeroPedido As Integer,
                             ByRef mensfinal As String,
                             ByVal NomeLocalAnt As String)
      Dim Localimpressora As String
      Dim LocalFonte As String
      Dim NomeLocal As String
      Dim Localtamfont As Integer
      Dim Localsaltofinal As Integer
      Dim OndeEnviarPedido As Integer
      Dim MontarCabecalho As Boolean

      Localimpressora = "Generic / Text Only"
      LocalFonte = "Courier New"
      Localtamfont = 8
      Localsaltofinal = 3
      NomeLocal = String.Empty
      OndeEnviarPedido = 0

      If SelecionaImpressora(kLocalIdent, idlocal_ReplicarPedido,
                             Localimpressora, LocalFonte, Localtamfont, Localsaltofinal, 0, NumeroPedido, kRelatPedido, NomeLocal, OndeEnviarPedido, 0) Then
         If Not OndeEnviarPedido.Equals(0) AndAlso Not OndeEnviarPedido.Equals(2) Then
            MontarCabecalho = False
         Else
            MontarCabecalho = True
         End If

         If MontarCabecalho Then
            Texto = AjustaNomeLocal(Texto, NomeLocal, NomeLocalAnt)
            Texto = InformaReplica(Texto)
            ImprimePedidoOutroLocal(Texto, Localimpressora, LocalFonte, Localtamfont, NumeroPedido, NomeLocal, Localsaltofinal, mensfinal)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Replaces "(old place) " in the order text with the new place name while keeping the same
   ''' width. A longer name is cut to the old length; a shorter one is followed by dashes.
   ''' "(COZINHA) " (10 characters) becomes "(BAR) ----" (10 characters). Text that lacks the old
   ''' name in that form is returned unchanged.
   ''' </summary>
   Private Function AjustaNomeLocal(ByVal Texto As String,
                                    ByVal LocalAtual As String,
                                    ByVal LocalAnterior As String) As String
      On Error Resume Next
      Dim Tam_Atual As Integer
      Dim Tam_Ant As Integer
      Dim Traco As String = String.Empty

      Tam_Atual = LocalAtual.Length
      Tam_Ant = LocalAnterior.Length
      If Tam_Atual > Tam_Ant Then
         LocalAtual = LocalAtual.Substring(0, Tam_Ant)
      ElseIf Tam_Atual < Tam_Ant Then
         Traco = New String("-", (Tam_Ant - Tam_Atual))
      End If
      LocalAtual = "(" & LocalAtual & ") " & Traco
      LocalAnterior = "(" & LocalAnterior & ") "
      Texto = Texto.Replace(LocalAnterior, LocalAtual)
      Return Texto
   End Function

   ''' <summary>
   ''' Puts a starred banner line above the text. It is 1 + 10 + 9 + 11 + 1 = 32 columns on the
   ''' small layout, or 1 + 14 + 9 + 15 + 1 = 40 columns otherwise.
   ''' </summary>
   Private Function InformaReplica(ByVal Texto As String) As String
      Dim Informa As String = " replica "

      If miModeloPedido = MOD_32_COLUNAS Then
         Informa = "*" & New String(".", 10) & Informa & New String(".", 11) & "*" & vbNewLine
      Else
         Informa = "*" & New String(".", 14) & Informa & New String(".", 15) & "*" & vbNewLine
      End If

      Texto = Informa & Texto
      Return Texto
   End Function

   ''' <summary>
   ''' Prints the replica and adds either the sent message or the printer-failure message to
   ''' mensfinal. Unlike ImprimePedido, it never updates Comanda rows.
   ''' </summary>
   Private Sub ImprimePedidoOutroLocal(ByVal Texto As String,
                                       ByVal Impressora As String,
                                       ByVal Fonte As String,
                                       ByVal TamanhoFonte As Integer,
                                       ByVal NumeroPedido As Integer,
                                       ByVal NomeLocal As String,
                                       ByVal SaltoFinal As Integer,
                                       ByRef mensfinal As String)
      Dim Imprimiu As Boolean = False

      SaltaLinha(Texto, SaltoFinal)

      ' Olhamos se a variável do arquivo INI está setada com TRUE (print de forma antiga) ou FALSE (Windows).
      If m_Inicial.gbPrintModovb6 Then
         ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
         Imprimiu = PrintVB6.Imprime(Texto, Impressora, Fonte, TamanhoFonte, _FontStyle,
                                     _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
      Else
         Imprimiu = Imprime.PrintDocumento(Texto, Impressora, Fonte, TamanhoFonte,
                                        _NomePapel, _MargemSuperior, _MargemEsquerda, _LarguraPapel,
                                        _AlturaPapel, _MargemInferior, _ModoImpressao,
                                        _FontStyle, _GraphicsUnit)
      End If

      If Imprimiu Then
         mensfinal &= String.Format(My.Resources.R02_MSG_PEDIDO_ENVIADO_NUM_LOCAL.Trim, NomeLocal, FormatoNum(NumeroPedido, 5))
      Else
         mensfinal &= My.Resources.R02_MSG_PEDIDO_NAO_ENVIADO_IMPRESSORA
      End If

   End Sub

   ''' <summary>
   ''' Hands one item to PedidoMonitor.SalvaPedidoMonitor, passing Id_Conta before Id_Produto in
   ''' that call's order. The instance is used for this single call only.
   ''' </summary>
   Private Sub SalvarPedidoMonitor(ByRef cn As OleDbConnection,
                                   ByVal Id_Com As Integer,
                                   ByVal Id_Produto As Integer,
                                   ByVal Id_Local As Integer,
                                   ByVal Id_Conta As Integer,
                                   ByVal NumeroPedido As Integer,
                                   ByVal NomeLocal As String,
                                   ByVal NomeConta As String,
                                   ByVal NomeGarcom As String,
                                   ByVal NomeProduto As String,
                                   ByVal Quantidade As String,
                                   ByVal PrecoUnitario As Decimal,
                                   ByVal Unidade As String,
                                   ByVal ObsPedido As String,
                                   ByVal Agora As Date)
      Dim monit_pedido As New PedidoMonitor()
      monit_pedido.SalvaPedidoMonitor(cn, Id_Com, Id_Conta, Id_Produto, Id_Local, NumeroPedido, NomeLocal, NomeConta, NomeGarcom, NomeProduto, Quantidade, PrecoUnitario, Unidade, ObsPedido, Agora)
      monit_pedido = Nothing
   End Sub

   '----------------------------------------------------------------------------------------------------
   '---------------------------- CANCELAMENTO DE PEDIDO --------------------------------------------------
   '----------------------------------------------------------------------------------------------------
   Public Sub CancelamentoPedido(ByVal Conta As String,
                                 ByVal Id_Local As Integer,
                                 ByVal Quantidade As Double,
                                 ByVal NomeProduto As String,
                                 ByVal NumeroPedido As Integer,
                                 ByVal DataPedido As Date,
                                 Optional ByRef Retorno As Boolean = True)
      ' Prints a cancellation slip for an item of a sent order and reports in Retorno whether the
      ' cancellation went out. Exceptions with an empty message act as early exits. The catch
      ' shows only non-empty messages.
      Dim cn As OleDbConnection
      Dim Especificacao As String

      Try
         cn = Nothing
         If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Especificacao = "SELECT ModeloPedido FROM Parametros WHERE Id = 1"
            ' If reading the layout fails, the 40-column layout (0) is used. If the connection
            ' does not open, miModeloPedido keeps its previous value.
            miModeloPedido = Oper_Dados.GetFirstColumn(cn, Especificacao, 0)
         End If
      Catch ex As Exception
         miModeloPedido = 0
      Finally
         If cn IsNot Nothing Then cn.Close()
      End Try

      Try
         Dim Impresso, Impressora As String
         Dim Tamfont, Salto As Integer
         Dim OndeEnviarPedido As Integer
         Dim Area As String
         Dim Tempo_Cancelar As Integer
         Dim TamJuntar As Integer
         Dim iQuantidadeChar As Integer
         Dim bCancelarPedido As Boolean
         Dim AreaLocal As String
         Dim monit_pedido As PedidoMonitor
         Impresso = "Generic / Text Only"
         Impressora = "Courier New"
         Tamfont = 8
         Salto = 3
         Tempo_Cancelar = 0
         '
         TamJuntar = 40      ' Tamanho Juntado - Número de colunas de 40 ou 32 colunas.
         ' Six stars frame the title on 40 columns and two on 32 columns.
         iQuantidadeChar = 6
         If miModeloPedido = 1 Then
            TamJuntar = 32      ' Tamanho Juntado - Número de colunas de 40 ou 32 colunas.
            iQuantidadeChar = 2
         End If
         Area = New String("-", TamJuntar)
         AreaLocal = String.Empty
         OndeEnviarPedido = 0

         ' Origin 3 draws no number, so the slip shows the order's own number. A place that does
         ' not print returns Retorno False.
         If Not SelecionaImpressora(kLocalIdent, Id_Local, Impresso, Impressora, Tamfont, Salto, Tempo_Cancelar, 0, kRelatCancPedido, AreaLocal, OndeEnviarPedido, 0) Then
            Retorno = False
            Throw New Exception(String.Empty)
         End If
         ' Monitor places (1 or 2) record the cancellation there. A monitor-only place (1) then
         ' leaves without printing, and Retorno keeps whatever value the caller passed.
         If OndeEnviarPedido.Equals(1) OrElse OndeEnviarPedido.Equals(2) Then
            monit_pedido = New PedidoMonitor()
            monit_pedido.SalvaCancelamentoPedido(Id_Local, NumeroPedido)
            monit_pedido = Nothing
            If OndeEnviarPedido.Equals(1) Then
               Throw New Exception(String.Empty)     ' SAI DA SUB-ROTINA SEM IMPRIMIR
            End If
         End If

         Dim Pergunta As String = String.Empty
         Dim Tit As String = String.Empty
         Dim resposta As DialogResult
         '
         If DateDiff(DateInterval.Minute, DataPedido, Now) > Tempo_Cancelar Then
            ' This runs when more than Tempo_Cancelar minutes have passed since the order;
            ' SelecionaImpressora makes that limit at least 3. With a 10-minute limit, an order
            ' sent 12 minutes ago asks for confirmation. Answering No leaves Retorno True and
            ' prints nothing.
            Pergunta = String.Format(My.Resources.R03_MSG_TEMPO_ENVIAR_ESGOTADO.Trim, Tempo_Cancelar, vbNewLine)
            Tit = String.Format(My.Resources.R03_TIT_CANCELAMENTO_PEDIDO_NUM_LOCAL.Trim, NumeroPedido.ToString, NomeProduto)
            resposta = MessageBox.Show(Pergunta, Tit, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If resposta = DialogResult.No Then
               Retorno = True
               Throw New Exception(String.Empty)     '## Pedido não foi cancelado!
            End If
         End If
         Dim Texto As String = String.Empty

         Pergunta = String.Format(My.Resources.R03_TIT_CANCELAMENTO_PEDIDO_NUMERO, NumeroPedido.ToString("00000"))
         Pergunta = New String("*", iQuantidadeChar) & Space(1) & Pergunta & Space(1) & New String("*", iQuantidadeChar)
         MontaTexto(Texto, Pergunta)
         Dim traco As String
         If miModeloPedido = MOD_40_COLUNAS Then
            traco = FormatoStr(Conta, 22) & Space(1) & Oper_Diversas.DataStr(Date.Now, True, False, True)
         Else
            traco = FormatoStr(Conta, 25) & Space(1) & Date.Now.ToShortTimeString
         End If
         MontaTexto(Texto, traco)         ' aquela linha com o nome da conta e hora, dia do mês e ano
         MontaTexto(Texto, Area)
         '
         ' aquela linha com: cancelar  3 salgados  acabaram
         Pergunta = My.Resources.R03_TIT_CANCELAR.Trim & Space(1) & Quantidade & Space(1) & NomeProduto
         ' The cancel line is cut to the page width, so a long product name loses its end.
         If Pergunta.Length > TamJuntar Then
            Pergunta = Pergunta.Substring(0, TamJuntar)
         End If
         MontaTexto(Texto, Pergunta)
         '
         MontaTexto(Texto, New String("*", TamJuntar)) 'linha de asteriscos
         SaltaLinha(Texto, Salto)
         '
         bCancelarPedido = False
         If m_Inicial.gbPrintModovb6 Then
            bCancelarPedido = PrintVB6.Imprime(Texto, Impresso, Impressora, Tamfont, _FontStyle, _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
         Else
            bCancelarPedido = Imprime.PrintDocumento(Texto, Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior, _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao, _FontStyle, _GraphicsUnit)
         End If
         ' Retorno follows the print result. The confirmation box appears only after a successful
         ' print.
         If bCancelarPedido Then             '## Se o pedido tiver sido cancelado...
            Pergunta = My.Resources.R03_MSG_CANCELAMENTO_ENVIADO.Trim & Space(1) & AreaLocal
            Tit = String.Format(My.Resources.R03_MSG_CANCELADO_PEDIDO_NUMERO, NumeroPedido.ToString("00000"), String.Empty)
            MessageBox.Show(Pergunta, Tit, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Retorno = True
         Else                                '## Se o pedido não tiver sido cancelado...
            Retorno = False
         End If

      Catch ex As Exception
         If Not ex.Message.Equals(String.Empty) Then
            MessageBox.Show(ex.Message, "Relatorios.CancelamentoPedido")
         End If
      End Try
   End Sub


   '----------------------------------------------------------------------------------------------------
   '---------------------------- CUPOM DE VALE TROCO -----------------------------------------------------
   '----------------------------------------------------------------------------------------------------
   Public Function ImprimeValeTroco(ByVal Troco As Decimal) As Boolean
      ' Prints a framed change voucher at the cashier place and returns whether it printed. No
      ' number is drawn. The frame is a plus sign, 38 dashes and a plus sign, matching CentraStr's
      ' default width of 40 columns.
      Dim Impresso, Impressora As String
      Dim Imprimiu As Boolean = False
      Dim Tamfont, Salto As Integer

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3
      If SelecionaImpressora(kLocalCaixa, 1, Impresso, Impressora, Tamfont, Salto, 0, 0, kRelatValeTroco) Then
         Dim Texto As StringBuilder
         '
         Try
            Texto = New StringBuilder
            MontaTexto(Texto, "+" & New String("-", 38) & "+")
            MontaTexto(Texto, CentraStr(m_Inicial.gsNomeEmpresa))
            MontaTexto(Texto, CentraStr(My.Resources.R01_TIT_DATA.Trim & Space(1) & Oper_Diversas.DataStr(Date.Now, True, False, False)))
            SaltaLinha(Texto)
            ' The amount uses digit grouping and two decimals in the current culture, with the
            ' trimmed currency symbol in front.
            MontaTexto(Texto, CentraStr(">> " & My.Resources.R04_TIT_VALE_TROCO.Trim & Space(1) & _SimboloMoeda.Trim & Space(1) & Troco.ToString("###,###,##0.00") & " <<"))
            SaltaLinha(Texto, 4)
            MontaTexto(Texto, CentraStr(New String("-", 20)))
            MontaTexto(Texto, CentraStr(My.Resources.R04_TIT_ASSINATURA.Trim))
            MontaTexto(Texto, "+" & New String("-", 38) & "+")
            SaltaLinha(Texto, Salto)
            If m_Inicial.gbPrintModovb6 Then
               ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
               Imprimiu = PrintVB6.Imprime(Texto.ToString(), Impresso, Impressora, Tamfont, _FontStyle,
                                     _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
            Else
               Imprimiu = Imprime.PrintDocumento(Texto.ToString(), Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                                 _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                                 _FontStyle, _GraphicsUnit)
            End If
         Catch ex As Exception
            MessageBox.Show(ex.Message, "Relatorios.ImprimeValeTroco")
         End Try
      End If
      Return Imprimiu
   End Function

   '----------------------------------------------------------------------------------------------------
   '---------------------------- CUPOM DE DELIVERY -------------------------------------------------------
   '----------------------------------------------------------------------------------------------------
   Public Sub EmiteCupomDelivery(ByVal Id_Conta As Integer,
                                 ByVal NomeConta As String,
                                 ByVal TaxaEntrega As Decimal,
                                 ByVal Entregador As String,
                                 ByVal nVias As Integer,
                                 ByVal Observacao As String,
                                 ByRef NumeroCupom As Integer)
      ' Prints nVias copies of a delivery receipt with the customer's details, the items, the
      ' delivery fee and a note. If any copy printed, it marks the account printed and stores its
      ' total.
      Dim Impresso, Impressora As String
      Dim Imprimiu As Boolean = False
      Dim Tamfont, Salto As Integer

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 5

      ' SelecionaImpressora draws a new number into NumeroCupom only when it arrives as 0, from the
      ' cashier's cupom counter (origin 4 has no counter of its own and would always give 1).
      If SelecionaImpressora(kLocalCaixa, 1, Impresso, Impressora, Tamfont, Salto, 0, NumeroCupom, kRelatCupom) Then
         Dim cn As OleDbConnection = Nothing
         Try
            If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
               Dim bNomeEmpresaNoCupom As Boolean = True
               Dim ContaAnalitica As Boolean = False
               Dim ModeloCupom As Integer = 0
               Dim tam As Integer
               Dim Especificacao As String
               Dim Dr As OleDbDataReader
               Dim Dt As DataTable
               Dim Cod_Cliente As String
               Dim NomeCliente As String
               Dim Bairro As String
               Dim Municipio As String
               Dim End_Cliente As String
               Dim Cep As String
               Dim Tel_Cliente, Celular As String
               Dim Obs_Cliente As String
               Dim Tracejar As String
               Dim Texto As String
               Dim Ncol As Integer
               Dim MensCupom As String
               Dim Total As Decimal
               Dim Valor As Decimal

               Especificacao = "SELECT ContaAnalitica, NomeEmpresaNoCupom, ModeloCupom FROM Parametros WHERE Id = @Id"
               Dr = Oper_Dados.GetDataReader(cn, Especificacao, "@Id", 1)
               If Dr.Read Then
                  ContaAnalitica = Dr.Item("ContaAnalitica")
                  bNomeEmpresaNoCupom = Dr.Item("NomeEmpresaNoCupom")
                  ModeloCupom = Dr.Item("ModeloCupom")
               End If
               Dr.Close()
               ' defini o tamanho de acordo com o modelo escolhido
               tam = 40
               ' Both the dash rule and the width used for wrapping shrink to 32 columns on the
               ' small layout.
               If ModeloCupom = kMod32Colunas Then
                  tam = 32
               End If
               Tracejar = New String("-", tam)
               ' Armazena informações sobre o cliente ------------------------------------------------------------------------------------------
               Cod_Cliente = String.Empty
               NomeCliente = String.Empty
               End_Cliente = String.Empty
               Bairro = String.Empty
               Municipio = String.Empty
               Tel_Cliente = String.Empty
               Celular = String.Empty
               Cep = String.Empty
               Obs_Cliente = String.Empty
               ' The customer is looked up using the account id as Id_Cliente. A missing customer
               ' leaves every field empty.
               Especificacao = "SELECT Codigo, Nome, Endereco, Bairro, Municipio, UF, Telefone, Celular, Cep, Obs FROM Clientes WHERE Id_Cliente = @Id_Conta"
               Dr = Oper_Dados.GetDataReader(cn, Especificacao, "@Id_Conta", Id_Conta)
               If Dr.Read Then
                  Cod_Cliente = Dr.Item("Codigo").ToString
                  NomeCliente = Dr.Item("Nome").ToString.Trim()
                  End_Cliente = Dr.Item("Endereco").ToString.Trim()
                  Bairro = Dr.Item("Bairro").ToString.Trim()
                  Municipio = Dr.Item("Municipio").ToString.Trim() & " - " & Dr.Item("UF").ToString
                  Tel_Cliente = Dr.Item("Telefone").ToString.Trim()
                  Celular = Dr.Item("Celular").ToString.Trim()
                  Obs_Cliente = Dr.Item("Obs").ToString.Trim()
                  Cep = Dr.Item("Cep").ToString.Trim()
               End If
               Dr.Close()
               ' Phone and mobile are merged into one text, with the mobile number alone when
               ' there is no phone.
               If Tel_Cliente.Length = 0 AndAlso Celular.Length > 0 Then
                  Tel_Cliente = Celular
               ElseIf Tel_Cliente.Length > 0 AndAlso Celular.Length > 0 Then
                  Tel_Cliente &= " / " & Celular
               End If

               ' Armazena Itens da Conta ------------------------------------------------------------------------------------------------------
               If ContaAnalitica Then
                  ' An analytic bill lists each row in Id order. Otherwise quantities are summed
                  ' per product and price.
                  Especificacao = "SELECT c.Id_Produto, c.Quantidade, c.Preco, p.Nome " &
                                  "FROM Comanda AS c INNER JOIN Produtos AS p ON c.Id_Produto = p.Id_Produto " &
                                  "WHERE c.Controle <> '*' AND c.Id_Conta = @Id_Conta " &
                                  "ORDER BY c.Id"
               Else
                  Especificacao = "SELECT c.Id_Produto, SUM(c.Quantidade) AS Quantidade, c.Preco, p.Nome " &
                                  "FROM Comanda AS c INNER JOIN Produtos AS p ON c.Id_Produto = p.Id_Produto " &
                                  "WHERE c.Controle <> '*' AND c.Id_Conta = @Id_Conta " &
                                  "GROUP BY c.Id_Produto, c.Preco, p.Nome " &
                                  "ORDER BY c.Id_Produto"
               End If
               ' The items are read once and reused by every copy.
               Dt = Oper_Dados.GetDataTable(cn, Especificacao, "@Id_Conta", Id_Conta)
               Total = 0
               Texto = String.Empty
               '
               ' Aqui começa a loop para imprimir a quantidade de vias desejada
               For vias As Integer = 1 To nVias
                  MensCupom = String.Empty
                  ' The total restarts for each copy. After the loop it holds one copy's total
                  ' including the fee, and that is the value stored.
                  Total = 0
                  ' msgs de cabeçalho do cupom
                  If bNomeEmpresaNoCupom AndAlso Not (m_Inicial.gsNomeEmpresa.Trim = String.Empty) Then
                     MontaTexto(MensCupom, FormatoStr(m_Inicial.gsNomeEmpresa, tam))
                  End If
                  MontaTexto(MensCupom, Tracejar)
                  Texto = CentraStr(My.Resources.R01_TIT_SEM_VALOR_FISCAL.Trim, tam)
                  MontaTexto(MensCupom, Texto)
                  Texto = My.Resources.R01_TIT_DATA.Trim & Space(1) & Oper_Diversas.DataStr(Date.Now, True, False, False)
                  MontaTexto(MensCupom, Texto)
                  ' The 32-column number line is 24 + 1 + 3 + 4 = 32 columns.
                  If ModeloCupom = kMod32Colunas Then
                     Texto = FormatoStr(My.Resources.ALL_TIT_CLIENTE.Trim & ": " & Cod_Cliente, 24) &
                              Space(1) &
                              "N: " & FormatoEsqZero(NumeroCupom, 4)
                  Else
                     Texto = My.Resources.R05_TIT_PEDIDO.Trim & Space(1)
                     Texto = Texto &
                              FormatoStr(My.Resources.ALL_TIT_CLIENTE.Trim & ": " & Cod_Cliente, 25) &
                              Space(1) &
                              "N: " & FormatoEsqZero(NumeroCupom, 4)
                  End If
                  MontaTexto(MensCupom, Texto)
                  SaltaLinha(MensCupom, 1)
                  ' msgs do corpo do cupom 
                  ' CLIENTE ----------------------------------------------------------
                  Dim Tam_linha As Integer = 30
                  ' Bairro, city, observation and motoboy values are cut to 30 characters, or 22
                  ' on 32 columns, after their titles.
                  If ModeloCupom = kMod32Colunas Then
                     Tam_linha = 22
                  End If

                  Texto = My.Resources.R05_TIT_CLIENTE.Trim & Space(1) & NomeCliente
                  Texto = RetiraLinha(Texto, tam)
                  MontaTexto(MensCupom, Texto)
                  'CELULAR
                  Texto = My.Resources.R05_TIT_CELULAR.Trim & Space(1) & FormatoStr(Celular, Tam_linha)
                  MontaTexto(MensCupom, Texto)
                  'END E CEP
                  Texto = My.Resources.R05_TIT_ENDERECO.Trim & Space(1) & End_Cliente & ", CEP: " & Cep.Trim
                  ' RetiraLinha removes each printed piece from Texto, so the address wraps on
                  ' whole words until nothing is left.
                  Do While Not (Texto.Length = 0)
                     MontaTexto(MensCupom, RetiraLinha(Texto, tam))
                  Loop
                  'BAIRRO
                  If Bairro <> String.Empty Then
                     MontaTexto(MensCupom, My.Resources.R05_TIT_BAIRRO.Trim & Space(1) & FormatoStr(Bairro, Tam_linha))
                  End If
                  'CIDADE
                  If Municipio <> " - " Then
                     ' With no city and no state the joined text is just " - ", and the line is
                     ' left out.
                     MontaTexto(MensCupom, My.Resources.R05_TIT_CIDADE.Trim & Space(1) & FormatoStr(Municipio, Tam_linha))
                  End If
                  'OBSERVAÇÃO
                  If Obs_Cliente <> String.Empty Then
                     MontaTexto(MensCupom, My.Resources.R05_TIT_OBSERV.Trim & Space(1) & FormatoStr(Obs_Cliente, Tam_linha))
                  End If
                  '
                  If Entregador <> String.Empty Then
                     MontaTexto(MensCupom, My.Resources.R05_TIT_MOTOBOY.Trim & Space(1) & FormatoStr(Entregador, Tam_linha))
                  End If
                  '
                  MontaTexto(MensCupom, Tracejar)
                  ' A column heading is printed for layouts 0, 1 and 2 only.
                  If ModeloCupom = kModUmaLinha Then
                     MontaTexto(MensCupom, My.Resources.R01_TIT_CABECALHO_1.Trim)
                  ElseIf ModeloCupom = kModDuasLinhas Then
                     MontaTexto(MensCupom, My.Resources.R01_TIT_CABECALHO_2.Trim)
                  ElseIf ModeloCupom = kMod32Colunas Then
                     MontaTexto(MensCupom, Space(1) & My.Resources.R01_TIT_CABECALHO_3.Trim)
                  End If
                  MontaTexto(MensCupom, Tracejar)
                  ' mensagens dos produtos
                  For Each row As DataRow In Dt.Rows
                     ' As in the account bill, MontaDetalheCupom recomputes Valor through ByRef,
                     ' and that recomputed value is what Total adds.
                     Valor = Math.Round(Converte.CToDec(row("Quantidade")) * Converte.CToDec(row("Preco")), 2)
                     MontaDetalheCupom(MensCupom, row, ModeloCupom, Valor)
                     Total = Total + Valor
                  Next
                  ' Conclusão do valor total
                  MontaTexto(MensCupom, Tracejar)
                  ' Titles start after column 19, or 11 on 32 columns, so the amounts end at the
                  ' right edge.
                  Ncol = 19
                  If ModeloCupom = kMod32Colunas Then
                     Ncol = 11
                  End If
                  ' The subtotal and fee lines appear only for a positive fee, which is then added
                  ' to Total.
                  If (TaxaEntrega > 0) Then
                     Texto = Space(Ncol) & My.Resources.R05_TIT_SOMA.Trim & Space(2) & FormatoMoney(Total, 10)
                     MontaTexto(MensCupom, Texto)
                     Texto = Space(Ncol) & My.Resources.R05_TIT_ENTREGA.Trim & Space(2) & FormatoMoney(TaxaEntrega, 10)
                     MontaTexto(MensCupom, Texto)
                     Total = Total + TaxaEntrega
                  End If
                  Texto = Space(Ncol) & My.Resources.R01_TIT_TOTAL.Trim & Space(1) & _SimboloMoeda & ":" & Space(2) & FormatoMoney(Total, 10)
                  MontaTexto(MensCupom, Texto)
                  MontaTexto(MensCupom, Tracejar)

                  ' RetiraLinha consumes a copy of Observacao, so every copy still receives the
                  ' full note.
                  Dim ObsVia As String = Observacao
                  Dim ImprimiObservacao As Boolean = ObsVia.Length > 0
                  While Not ObsVia.Length = 0
                     MontaTexto(MensCupom, RetiraLinha(ObsVia, tam))
                  End While
                  If ImprimiObservacao Then
                     MontaTexto(MensCupom, Tracejar)
                  End If

                  SaltaLinha(MensCupom, Salto)

                  ' Imprime o texto
                  ' Olhamos se a variável do arquivo INI está setada com TRUE (print de forma antiga) ou FALSE (Windows).
                  If m_Inicial.gbPrintModovb6 Then
                     ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
                     Imprimiu = PrintVB6.Imprime(MensCupom.ToString(), Impresso, Impressora, Tamfont, _FontStyle,
                                     _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4) OrElse Imprimiu
                  Else
                     ' In both branches the print call runs first and OrElse then keeps the flag
                     ' True once any copy has printed. The account is updated if at least one copy
                     ' came out.
                     Imprimiu = Imprime.PrintDocumento(MensCupom.ToString(), Impresso, Impressora, Tamfont,
                                                       _NomePapel, _MargemSuperior, _MargemEsquerda, _LarguraPapel,
                                                       _AlturaPapel, _MargemInferior, _ModoImpressao,
                                                       _FontStyle, _GraphicsUnit) OrElse Imprimiu
                  End If
               Next
               Dt.Dispose()
               ' grava a impressao de Delivery
               If Imprimiu Then
                  ' Unlike the account bill, this stores the total without service and leaves
                  ' QuantPessoas untouched.
                  Especificacao = "UPDATE Contas SET Impressa = True, FecharConta = False, NumeroCupom = @NumeroCupom, Total = @Total WHERE Id_Conta = @Id_Conta"
                  Using ParamCollection As New OleDbCommand
                     With ParamCollection
                        .Connection = cn
                        .Parameters.AddWithValue("@NumeroCupom", NumeroCupom)
                        .Parameters.Add("@Total", OleDbType.Currency, 8, "Total").Value = Total
                        .Parameters.AddWithValue("@Id_Conta", Id_Conta)
                        Oper_Dados.ExecutaSQL(ParamCollection, Especificacao, True)
                     End With
                  End Using
               End If
            End If
         Catch ex As Exception
            MessageBox.Show(ex.Message, "Relatórios.EmiteCupomDelivery")
         Finally
            cn.Close()
         End Try
      End If
   End Sub

   ''' <summary>
   ''' Prints the list box items, each cut to 40 characters, followed by a 36-dash line. The loop
   ''' starts at index 1, so the first item is not printed. Print failures are not reported.
   ''' </summary>
   Public Sub RelatorioResumoRecebimento(ByRef ListBox1 As ListBox)
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3
      If SelecionaImpressora(kLocalCaixa, 1, Impresso, Impressora, Tamfont, Salto, 5) Then
         Dim Texto As StringBuilder
         Dim i, tam As Integer
         Try
            Texto = New StringBuilder
            For i = 1 To ListBox1.Items.Count - 1
               MontaTexto(Texto, FormatoStr(ListBox1.Items(i), 40))
            Next
            tam = 36
            MontaTexto(Texto, New String("-", tam))
            SaltaLinha(Texto, Salto)
            If m_Inicial.gbPrintModovb6 Then
               PrintVB6.Imprime(Texto.ToString(), Impresso, Impressora, Tamfont,
                                _FontStyle, _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
            Else
               Imprime.PrintDocumento(Texto.ToString(), Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                      _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                      _FontStyle, _GraphicsUnit)
            End If
         Catch ex As Exception
            MessageBox.Show(ex.Message, "Relatorios.RelatorioResumoRecebimento")
         End Try
      End If
   End Sub

   '----------------------------------------------------------------------------------------------------
   '---------------------------- RELATÓRIOS GERENCIAIS ---------------------------------------------------
   '----------------------------------------------------------------------------------------------------
   Public Sub ResumodaConta(ByVal Id_Conta As Integer,
                            ByVal NomeConta As String)
      ' Lists the account's items in frmMonitor, summed by product, price, service rate and unit.
      ' It then shows the product, service and grand totals and the stay time. Nothing is printed.
      Dim cn As OleDbConnection
      Dim Especificacao As String
      Dim Dt As DataTable
      Dim titulo As String
      Dim valor, valor_ser, Tot_conta, Tot_ser As Decimal
      Dim tracinho As String
      Dim Minutos, Horas As Long
      Dim TotalMinutos As Long
      Dim TotalHoras As Double

      valor = 0
      valor_ser = 0
      Tot_conta = 0
      Tot_ser = 0
      tracinho = New String("-", 59)
      titulo = My.Resources.R07_TIT_RESUMO_DA_CONTA.Trim & Space(2) & NomeConta
      ConfiguraListaMonitor(titulo, 651, 381)
      ListaRegistro(Space(2) & My.Resources.R07_TIT_DETALHE_RESUMO.Trim)
      ListaRegistro(Space(2) & tracinho)

      ' The unit table is joined through the Id_Un condition in WHERE rather than in the JOIN
      ' clause.
      Especificacao = "SELECT c.Id_Produto, SUM(c.Quantidade) AS Quantidade, c.Preco, c.TaxaServico, p.Nome, u.Unidade " &
                      "FROM Unidade_Medidas AS u, Comanda AS c INNER JOIN Produtos AS p ON c.Id_Produto = p.Id_Produto " &
                      "WHERE (c.Controle <> '*' AND c.Id_Conta = @Id_Conta) AND (u.Id_Un = p.Id_Un) " &
                      "GROUP BY c.Id_Produto, c.Preco, c.TaxaServico, p.Nome, u.Unidade " &
                      "ORDER BY p.Nome, c.Id_Produto"
      Try
         cn = Nothing
         If Not Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Throw New Exception(String.Empty)
         End If
         TempoPermanencia(cn, Date.Now, Id_Conta, Horas, Minutos)
         Dt = Oper_Dados.GetDataTable(cn, Especificacao, "@Id_Conta", Id_Conta)
         ' The connection is closed right after both reads, and the list is built from the table
         ' already loaded.
         cn.Close()
         For Each row As DataRow In Dt.Rows
            ' A null summed quantity skips the row, so it adds nothing to the totals.
            If Not Information.IsDBNull(row("Quantidade")) Then
               valor = Math.Round(CDec(row("Quantidade")) * CDec(row("Preco")), 2)
               valor_ser = Math.Round((valor * CDec(row("TaxaServico"))) / 100, 2)
               ListaRegistro(Space(2) &
                             FormatoStr(row("Nome"), 25) & Space(2) &
                             FormatoStr(row("Unidade"), 2) & Space(2) &
                             FormatoNum(row("Quantidade"), 5) & Space(1) &
                             FormatoMoney(row("Preco"), 9) & Space(1) &
                             FormatoMoney(valor, 12))
               Tot_conta = Tot_conta + valor
               Tot_ser = Tot_ser + valor_ser
            End If
         Next row
         ListaRegistro(Space(2) & tracinho)
         ListaRegistro(Space(33) & My.Resources.R07_TIT_VALOR_PRODUTOS.Trim & Space(1) & FormatoMoney(Tot_conta, 12))
         ListaRegistro(Space(33) & My.Resources.R07_TIT_VALOR_SERVICO.Trim & Space(1) & FormatoMoney(Tot_ser, 12))
         ListaRegistro(Space(49) & New String("-", 12))
         ListaRegistro(Space(33) & My.Resources.R07_TIT_TOTAL_DA_CONTA.Trim.Trim & Space(1) & FormatoMoney(Tot_conta + Tot_ser, 12))
         ListaRegistro(Space(2) & tracinho)

         ' 2 h 45 min gives 165 minutes and 2 + 0.75 = 2.75 hours. The fraction is rounded to two
         ' places, so 20 minutes adds 0.33.
         TotalMinutos = Horas * 60 + Minutos
         TotalHoras = Horas + Math.Round(Minutos / 60, 2)
         ListaRegistro(Space(2) & String.Format(My.Resources.R07_PERMANCENCIA, TotalMinutos, Horas, Minutos, TotalHoras))
      Catch ex As Exception
         If Not ex.Message.Equals(String.Empty) Then
            MessageBox.Show(ex.Message, "Relatorios.ResumodaConta")
         End If
      End Try

   End Sub

   Private Sub ListaRegistro(ByVal Texto As String)
      ' Adds one line to frmMonitor's list box. ConfiguraListaMonitor must have cleared and shown
      ' the form first.
      frmMonitor.ListBox1.Items.Add(Texto)
   End Sub

   ''' <summary>
   ''' Splits the minutes between the account's DataIniMov and Agora into hours and minutes, so 135
   ''' minutes gives 2 and 15. A missing account leaves DataIni equal to Agora, which gives 0 and 0.
   ''' On any error, Horas and Minutos keep the values the caller passed in.
   ''' </summary>
   Private Sub TempoPermanencia(ByVal cn As OleDbConnection,
                                ByVal Agora As Date,
                                ByVal Id_Conta As Long,
                                ByRef Horas As Long,
                                ByRef Minutos As Long)
      Dim DataIni As Date = Agora
      Dim sSql As String
      Dim dr As OleDbDataReader

      Try
         sSql = "SELECT DataIniMov AS DataIni FROM Contas WHERE Id_Conta = @Id_Conta"
         dr = Oper_Dados.GetDataReader(cn, sSql, "@Id_Conta", Id_Conta)
         If dr.Read Then
            DataIni = dr.Item("DataIni")
         End If
         dr.Close()

         Minutos = DateDiff(DateInterval.Minute, DataIni, Agora)
         Horas = Minutos \ 60
         Minutos = Minutos Mod 60

      Catch ex As Exception
      End Try

   End Sub

   ''' <summary>
   ''' Prints a withdrawal report (bOpcaoRetirada True) or a supply report from three parallel
   ''' arrays indexed like aItem. Each item's balance is the accumulated amount minus the
   ''' withdrawal, or plus the supply. Returns True once the text was handed to the printer, without
   ''' checking the print result.
   ''' </summary>
   Public Function RelatorioRetiradaCaixa(ByRef aItem() As String,
                                          ByRef aAcumulado() As Decimal,
                                          ByRef aRetirada() As Decimal,
                                          ByVal DataIni As Date,
                                          ByVal DataFim As Date,
                                          ByVal bOpcaoRetirada As Boolean) As Boolean
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer
      Dim sRetorno As Boolean = False

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3
      If SelecionaImpressora(kLocalCaixa, 1, Impresso, Impressora, Tamfont, Salto, 5) Then
         Dim Texto As StringBuilder
         Dim Traco As String
         Dim Saldo As Decimal
         Dim aTotal() As Decimal
         Dim Msg As String
         Dim Total As Decimal
         Dim Item As Integer

         Try
            Texto = New StringBuilder
            Traco = New String("-", 40)
            ' ReDim creates three zeroed totals: accumulated amount, amount moved and balance.
            ReDim aTotal(2)  ' cria um vetor com 3 colunas
            For Each Total In aTotal
               Total = 0
            Next

            MontaTexto(Texto, Traco)
            MontaTexto(Texto, CentraStr(m_Inicial.gsNomeEmpresa))
            If bOpcaoRetirada Then
               Msg = My.Resources.R06_TIT_RETIRADA_DE_CAIXA.Trim
            Else
               Msg = My.Resources.R06_TIT_SUPRIMENTO_DE_CAIXA.Trim
            End If
            MontaTexto(Texto, Msg)
            If bOpcaoRetirada Then
               ' Withdrawals show a period from DataIni to DataFim. Supplies show only the end
               ' date.
               Msg = Oper_Diversas.DataStr(DataIni, False, False, False) & _Prep_a_ & Oper_Diversas.DataStr(DataFim, True, True, False)
            Else
               Msg = My.Resources.R01_TIT_DATA.Trim & Space(1) & Oper_Diversas.DataStr(DataFim, True, True, False)
            End If
            MontaTexto(Texto, Msg)
            MontaTexto(Texto, Traco)
            If bOpcaoRetirada Then
               Msg = My.Resources.R06_TIT_DETALHE_RETIRADA.Trim
            Else
               Msg = My.Resources.R06_TIT_DETALHE_SUPRIMENTO.Trim
            End If
            MontaTexto(Texto, Msg)
            MontaTexto(Texto, Traco)
            Saldo = 0
            For Item = 0 To aItem.Length - 1
               If bOpcaoRetirada Then
                  ' 500.00 accumulated with 200.00 withdrawn gives a balance of 300.00. A supply
                  ' of 200.00 would give 700.00.
                  Saldo = Math.Round(aAcumulado(Item) - aRetirada(Item), 2)
               Else
                  Saldo = Math.Round(aAcumulado(Item) + aRetirada(Item), 2)
               End If
               ' The item line is 13 + 10 + 10 + 7 = 40 columns: name, accumulated amount, amount
               ' moved and balance.
               MontaTexto(Texto, FormatoStr(aItem(Item), 13) & FormatoMoney(aAcumulado(Item), 10) & FormatoMoney(aRetirada(Item), 10) & FormatoMoney(Saldo, 7))
               aTotal(0) += aAcumulado(Item)
               aTotal(1) += aRetirada(Item)
               aTotal(2) += Saldo
            Next
            MontaTexto(Texto, Traco)
            ' The total line uses 11 + 12 + 10 + 7 columns, so its amounts sit under the item
            ' columns.
            MontaTexto(Texto, FormatoStr("TOTAL.:", 11) & FormatoMoney(aTotal(0), 12) & FormatoMoney(aTotal(1), 10) & FormatoMoney(aTotal(2), 7))
            MontaTexto(Texto, "+--------------------------------------+")
            SaltaLinha(Texto, Salto)
            If m_Inicial.gbPrintModovb6 Then
               ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
               PrintVB6.Imprime(Texto.ToString(), Impresso, Impressora, Tamfont, _FontStyle,
                                _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
            Else
               Imprime.PrintDocumento(Texto.ToString(), Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                      _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                      _FontStyle, _GraphicsUnit)
            End If
            sRetorno = True
         Catch ex As Exception
            MessageBox.Show(ex.Message, "Relatorios.RelatorioRetiradaCaixa")
         End Try
      End If
      Return sRetorno
   End Function

   'Depois das modificaçoes feitas no caixa, a variável "Impresso" para este relatório
   '                                                                               terá valor máximo de 2
   Public Sub RelatorioAcumuladoCaixa(ByVal NoMonitor As Boolean)
      ' Shows in the monitor, or prints, the amounts held in SaldoCaixa for each cash item since
      ' the last withdrawal. Items with zero are left out and a total follows. In print mode,
      ' choosing a place that does not print, or answering No to the confirmation, ends the
      ' method.
      Dim cn As OleDbConnection
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer
      Dim titulo As String

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3
      titulo = My.Resources.R08_TIT_ACUMULADO_NO_CAIXA

      If Not NoMonitor Then
         If Not SelecionaImpressora(kLocalRelat, 1, Impresso, Impressora, Tamfont, Salto) Then
            Exit Sub
         End If
         ' Confirma Impressão
         Dim resposta As DialogResult
         resposta = MessageBox.Show(My.Resources.ALL_REL_TIT_CONFIRME_IMPRESSAO, titulo, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
         If resposta = DialogResult.No Then
            Exit Sub
         End If
      End If

      cn = Nothing
      Try
         If Not Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Throw New Exception(String.Empty)

         End If
         Dim Tracinho As String
         Dim DataFim, DataIni As Date
         Dim Msg As String
         Dim Item As Integer
         Dim acumulado As Decimal
         Dim valor As Decimal
         Dim Tot As Integer = 0
         Dim sSql As String

         Dim aNomeDaColuna() As Integer
         Dim aNomeItem() As String
         Dim aVisivel() As Boolean
         Dim DtReturn As DataTable
         Dim drReturn As DataRow

         Tracinho = New String("-", 40)
         DataFim = Today
         DataIni = Now
         acumulado = 0
         aNomeDaColuna = Nothing
         aNomeItem = Nothing
         aVisivel = Nothing
         Tot = 0
         valor = 0

         ' CarregaItens fills the column numbers and item names ordered by Ordem and returns their
         ' count. Tot then becomes the last index.
         Tot = Oper_ItensCaixa.CarregaItens(cn, aNomeDaColuna, aNomeItem, Nothing, Nothing, aVisivel, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "Ordem")

         Tot = Tot - 1
         sSql = "SELECT "
         For Item = 0 To Tot
            ' Each item's stored column is aliased by its position. Columns 3 and 1 give "Valor03
            ' AS Vlr00, Valor01 AS Vlr01", so the loops below read Vlr by index.
            sSql &= String.Format("Valor{0} AS Vlr{1}, ", aNomeDaColuna(Item).ToString("00"), Item.ToString("00"))
         Next
         sSql &= " UltimaRetirada, UltimoMovimento FROM SaldoCaixa WHERE Id = @Id"
         DtReturn = Oper_Dados.GetDataTable(cn, sSql, "@Id", 1)
         ' Row 0 of SaldoCaixa Id 1 is required. If the row is absent the error message is shown.
         drReturn = DtReturn.Rows(0)
         DataFim = Now
         ' The period runs from one second after UltimaRetirada to UltimoMovimento. DataFim holds
         ' the start and DataIni the end, and either one defaults to now when its column is null.
         If Not Information.IsDBNull(drReturn("UltimaRetirada")) Then
            DataFim = drReturn.Field(Of Date)("UltimaRetirada")
            DataFim = DateAdd(DateInterval.Second, 1, DataFim)
         End If
         DataIni = Now
         If Not Information.IsDBNull(drReturn("UltimoMovimento")) Then
            DataIni = drReturn.Field(Of Date)("UltimoMovimento")
         End If

         If NoMonitor Then
            ConfiguraListaMonitor(titulo, 500, 320)
            ' Names are padded with dots to 26 columns on screen and 27 in print, so the amounts
            ' line up.
            ArranjaNomeItem(aNomeItem, 26)
            ListaRegistro(String.Empty)
            ListaRegistro(Space(4) & titulo)
            ListaRegistro(Space(4) & Oper_Diversas.DataStr(DataFim, True, False, True) & _Prep_a_ & Oper_Diversas.DataStr(DataIni, True, False, True))
            ListaRegistro(Space(4) & Tracinho)
            '
            For Item = 0 To Tot
               valor = drReturn.Field(Of Decimal)("Vlr" & Item.ToString("00"))
               ' Zero items are hidden but still added, so the total always equals the sum of
               ' every column read.
               If Not (valor = 0) Then
                  ListaRegistro(Space(4) & aNomeItem(Item) & Space(2) & FormatoMoney(valor, 12))
               End If
               acumulado += valor
            Next
            ListaRegistro(Space(4) & Tracinho)
            ListaRegistro(Space(4) & "T O T A L ...............:" & Space(2) & FormatoMoney(acumulado, 12))
            ListaRegistro(Space(4) & Tracinho)
         Else
            Msg = String.Empty
            ArranjaNomeItem(aNomeItem, 27)
            MontaTexto(Msg, Tracinho)
            MontaTexto(Msg, titulo)
            MontaTexto(Msg, Oper_Diversas.DataStr(DataFim, True, True, True) & _Prep_a_ & Oper_Diversas.DataStr(DataIni, True, True, True))
            MontaTexto(Msg, Tracinho)

            For Item = 0 To Tot
               valor = drReturn.Field(Of Decimal)("Vlr" & Item.ToString("00"))
               If Not (valor = 0) Then
                  MontaTexto(Msg, aNomeItem(Item) & Space(1) & FormatoMoney(valor, 12))
               End If
               acumulado += valor
            Next
            MontaTexto(Msg, Tracinho)
            MontaTexto(Msg, "T O T A L ................: " & FormatoMoney(acumulado, 12))
            MontaTexto(Msg, Tracinho)
            SaltaLinha(Msg, Salto)
            If m_Inicial.gbPrintModovb6 Then
               ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
               PrintVB6.Imprime(Msg.ToString(), Impresso, Impressora, Tamfont, _FontStyle,
                                _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
            Else
               Imprime.PrintDocumento(Msg.ToString(), Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                       _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                       _FontStyle, _GraphicsUnit)
            End If
         End If
         DtReturn.Dispose()
         drReturn = Nothing

      Catch ex As Exception
         If Not ex.Message = String.Empty Then
            MessageBox.Show(ex.Message, "Relatorios.RelatorioAcumuladoCaixa")
         End If
      Finally
         cn.Close()
      End Try

   End Sub

   ''' <summary>
   ''' Pads each item name with dots to Tamanho characters ending in a colon. Because of On Error
   ''' Resume Next, an item that cannot be padded keeps its trimmed name.
   ''' </summary>
   Private Sub ArranjaNomeItem(ByRef aNomeItem() As String,
                               ByVal Tamanho As Integer)
      On Error Resume Next
      Dim QuantPontos As Integer = 0
      Dim Localponto As Integer = 0
      Dim LinhaNomeItem As Integer = 0
      Dim Item As Integer = 0
      '
      For Item = 0 To aNomeItem.Length - 1
         aNomeItem(Item) = aNomeItem(Item).Trim
         LinhaNomeItem = aNomeItem(Item).Length
         If LinhaNomeItem > 0 Then
            ' LastIndexOf searches backwards from the last character, so it finds the name's final
            ' colon.
            Localponto = aNomeItem(Item).LastIndexOf(":"c, LinhaNomeItem - 1)
         End If
         '
         If Localponto > -1 Then
            ' A name that has a colon keeps the text before it, then gets dots and the colon.
            ' "Dinheiro:" (9 characters) with 27 becomes "Dinheiro", 18 dots and ":", which is 27
            ' characters.
            QuantPontos = Tamanho - LinhaNomeItem
            aNomeItem(Item) = aNomeItem(Item).Substring(0, Localponto) & New String(".", QuantPontos) & TWOPOINT
         Else
            ' A name without a colon gets Tamanho - 1 - length dots, at least none, then the
            ' colon. "Cartao" with 27 gets 20 dots, for 6 + 20 + 1 = 27 characters.
            QuantPontos = Tamanho - 1 - LinhaNomeItem
            If QuantPontos < 0 Then QuantPontos = 0
            aNomeItem(Item) = aNomeItem(Item) & New String(".", QuantPontos) & TWOPOINT
         End If
      Next
   End Sub

   ''' <summary>
   ''' Sums Faturamento.TaxaEntrega per MotoBoys row over a chosen interval. Rows with Id_MotoBoy 0
   ''' are excluded, and sums that are not positive are left out of the list and the total.
   ''' </summary>
   Public Sub RelatorioResumoTaxaEntrega(ByVal NoMonitor As Boolean)
      Dim cn As OleDbConnection
      Dim titulo As String
      Dim DataFim, DataIni As Date
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer

      titulo = My.Resources.R09_TIT_RESUMO_TAXA_DE_ENTREGA
      ' These defaults are replaced by SelecionaIntervalo, which with Opcao 1 proposes yesterday
      ' after the closing hour up to today at the closing hour.
      DataFim = DateAdd(DateInterval.Day, -1, Today)
      DataIni = DateAdd(DateInterval.Day, -1, DataFim)
      If Not SelecionaIntervalo(DataIni, DataFim, titulo, 1) Then
         Exit Sub
      End If
      '
      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 4

      If Not NoMonitor Then
         If Not SelecionaImpressora(kLocalRelat, 1, Impresso, Impressora, Tamfont, Salto, 0) Then
            Exit Sub
         End If
         ' Confirma Impressão
         Dim resposta As DialogResult
         resposta = MessageBox.Show(My.Resources.ALL_REL_TIT_CONFIRME_IMPRESSAO, titulo, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
         If resposta = DialogResult.No Then
            Exit Sub
         End If
      End If

      cn = Nothing
      If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
         Try
            Dim Traco As String
            Dim Texto As New StringBuilder
            Dim Especificacao As String
            Dim dt As DataTable
            Dim TaxaIni, TaxaPeriodo As Decimal

            Traco = New String("-", 40)
            TaxaIni = 0
            TaxaPeriodo = 0

            ' Faturamento rows whose Id_MotoBoy has no MotoBoys row drop out through the inner
            ' join.
            Especificacao = "SELECT f.Id_MotoBoy, m.Nome, SUM(f.TaxaEntrega) AS TaxaPeriodo " &
                            "FROM Faturamento AS f INNER JOIN MotoBoys AS m  ON m.Id = f.Id_MotoBoy " &
                            "WHERE (f.Data BETWEEN @DataIni AND @DataFim AND f.Id_MotoBoy > 0) " &
                            "GROUP BY f.Id_MotoBoy, m.Nome " &
                            "ORDER BY m.Nome"
            dt = Oper_Dados.GetDataTable(cn, Especificacao, "@DataIni", DataIni, "@DataFim", DataFim)
            If NoMonitor Then
               Traco = New String("-", 41)
               ConfiguraListaMonitor(titulo, 500, 320)
               ListaRegistro("")
               ListaRegistro(Space(4) & titulo)
               ListaRegistro(Space(4) & Traco)
               ListaRegistro(Space(4) & Oper_Diversas.DataStr(DataIni, True, False, False) & _Prep_a_ & Oper_Diversas.DataStr(DataFim, True, False, False))
               ListaRegistro(Space(4) & Traco)
               ListaRegistro(Space(4) & "Motoboy" & Space(22) & My.Resources.R09_TIT_TAXAENTREGA.Trim)
               ListaRegistro(Space(4) & Traco)

               For Each row As DataRow In dt.Rows
                  TaxaPeriodo = Converte.CToDec(row("TaxaPeriodo"))
                  If TaxaPeriodo > 0 Then
                     ListaRegistro(Space(4) & FormatoStr(row("Nome"), 30) & " " & FormatoMoney(TaxaPeriodo, 10))
                     TaxaIni += TaxaPeriodo
                  End If
               Next
               ListaRegistro(Space(4) & Traco)
               ListaRegistro(Space(17) & "TOTAL ......:" & Space(3) & FormatoMoney(TaxaIni, 12))

            Else
               MontaTexto(Texto, Traco)
               MontaTexto(Texto, titulo)
               MontaTexto(Texto, Oper_Diversas.DataStr(DataIni, True, False, True) & _Prep_a_ & Oper_Diversas.DataStr(DataFim, True, False, True))
               MontaTexto(Texto, Traco)
               MontaTexto(Texto, "Motoboy" & Space(21) & "Taxa Entrega")
               MontaTexto(Texto, Traco)

               For Each row As DataRow In dt.Rows
                  TaxaPeriodo = Converte.CToDec(row.Item("TaxaPeriodo"))
                  If TaxaPeriodo > 0 Then
                     MontaTexto(Texto, FormatoStr(row.Item("Nome"), 29) & Space(1) & FormatoMoney(TaxaPeriodo, 10))
                     TaxaIni = TaxaIni + TaxaPeriodo
                  End If
               Next
               MontaTexto(Texto, Traco)
               MontaTexto(Texto, Space(13) & "TOTAL ......:" & Space(2) & FormatoMoney(TaxaIni, 12))
               MontaTexto(Texto, Traco)
               SaltaLinha(Texto, Salto)
               If m_Inicial.gbPrintModovb6 Then
                  ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
                  PrintVB6.Imprime(Texto.ToString(), Impresso, Impressora, Tamfont, _FontStyle,
                                   _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
               Else
                  Imprime.PrintDocumento(Texto.ToString(), Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                         _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                         _FontStyle, _GraphicsUnit)
               End If
            End If
            dt.Dispose()

         Catch ex As Exception
            MessageBox.Show(ex.Message, "Relatorios.RelatorioResumoTaxaEntrega")
         Finally
            cn.Close()
         End Try
      End If
   End Sub

   ''' <summary>
   ''' Reports the Faturamento sums per cash item over a day interval (Opcao 1) or a month (Opcao
   ''' 2). The table service (Comissao) is shown apart from the total. When enabled, credits paid
   ''' into ContaCorrente are added as an extra item toward a grand total. Other Opcao values open
   ''' no dialog and use now for both dates.
   ''' </summary>
   Public Sub RelatorioResumoFaturamento(ByVal Opcao As Integer,
                                         ByVal NoMonitor As Boolean)
      Dim cn As OleDbConnection
      Dim DataFim, DataIni As Date
      Dim titulo As String = String.Empty
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer

      DataIni = Now
      DataFim = Now
      ' Any Opcao other than 1 or 2 leaves the title empty and skips both date dialogs.
      If Opcao = 1 Then
         titulo = My.Resources.R10_TIT_FATURAMENTO_DIARIO
      ElseIf Opcao = 2 Then
         titulo = My.Resources.R10_TIT_FATURAMENTO_MENSAL
      End If
      If Opcao = 1 Then
         If Not SelecionaIntervalo(DataIni, DataFim, titulo, Opcao) Then
            Exit Sub
         End If
      ElseIf Opcao = 2 Then
         If Not SelecionaPeriodo(DataIni, DataFim, titulo, Opcao) Then
            Exit Sub
         End If
      End If

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3

      If Not NoMonitor Then
         If Not SelecionaImpressora(kLocalRelat, 1, Impresso, Impressora, Tamfont, Salto) Then
            Exit Sub
         End If
         ' Confirma Impressão
         Dim resposta As DialogResult
         resposta = MessageBox.Show(My.Resources.ALL_REL_TIT_CONFIRME_IMPRESSAO, titulo, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
         If resposta = DialogResult.No Then
            Exit Sub
         End If
      End If

      cn = Nothing
      Try
         If Not Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Throw New Exception(String.Empty)
         End If

         Dim aNomeDaColuna() As Integer
         Dim aNomeItem() As String
         Dim aVisivel() As Boolean
         Dim Col As Boolean()
         Dim Item As Integer
         Dim TotItens As Integer
         Dim sTotal, Valor As Decimal
         Dim Msg As String
         Dim Tracinho As String
         Dim dr As OleDbDataReader
         Dim bApresentaCCorrente As Boolean
         Dim CCorrente As Decimal
         Dim Texto As StringBuilder = Nothing

         aNomeDaColuna = Nothing
         aNomeItem = Nothing
         Col = Nothing
         aVisivel = Nothing
         TotItens = 0
         sTotal = 0
         Valor = 0
         CCorrente = 0
         bApresentaCCorrente = False

         TotItens = Oper_ItensCaixa.CarregaItens(cn, aNomeDaColuna, aNomeItem, Col, Nothing, aVisivel, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "Ordem")

         Msg = "SELECT ApresNoRelCredCC FROM Parametros WHERE Id = @Id"
         dr = Oper_Dados.GetDataReader(cn, Msg, "@Id", 1)
         If dr.Read Then 'precisamos verificar se está setado para exibir credito de conta corrente no relatório.
            bApresentaCCorrente = dr.Item("ApresNoRelCredCC")
         End If
         dr.Close()
         '====== Apresentar valor resgatado da Conta Corrente
         If bApresentaCCorrente Then
            ' LerCreditosContaCorrente appends the "Recebido Conta Corrente" label at the array's
            ' previous length, and only when credits exist.
            LerCreditosContaCorrente(cn, aNomeItem, CCorrente, DataIni, DataFim)
         End If

         ' carrega as linhas que irá compor o SELECT do relatório
         Msg = "SELECT "
         For Item = 0 To TotItens - 1
            ' Each cash column is summed and aliased by position, as in RelatorioAcumuladoCaixa,
            ' so Vlr00, Vlr01 and so on follow aNomeItem.
            Msg &= "SUM(Valor" & aNomeDaColuna(Item).ToString("00") & ") AS Vlr" & Item.ToString("00") & ", "
         Next
         Msg &= "SUM(Comissao) AS Comissao FROM Faturamento WHERE Data BETWEEN @DataIni AND @DataFim"

         dr = Oper_Dados.GetDataReader(cn, Msg, "@DataIni", DataIni, "@DataFim", DataFim)
         If dr.Read Then
            If NoMonitor Then
               Tracinho = New String("-", 41)
               ConfiguraListaMonitor(titulo, 500, 320)
               ArranjaNomeItem(aNomeItem, 27)
               ListaRegistro("")
               ListaRegistro(Space(4) & titulo)
               ListaRegistro(Space(4) & Oper_Diversas.DataStr(DataIni, True, True, False) & _Prep_a_ & Oper_Diversas.DataStr(DataFim, True, True, False))
               ListaRegistro(Space(4) & Tracinho)

               For Item = 0 To TotItens - 1
                  Valor = Converte.CToDec(dr.Item("Vlr" & Item.ToString("00")))
                  ' Items that sum to zero are neither listed nor added. The invoiced total is
                  ' rounded to two places after the loop.
                  If Not Valor.Equals(0D) Then
                     ListaRegistro(Space(4) & aNomeItem(Item) & Space(2) & FormatoMoney(Valor, 12))
                     sTotal += Valor
                  End If
               Next
               sTotal = Math.Round(sTotal, 2)
               ListaRegistro(Space(4) & Tracinho)
               ListaRegistro(Space(4) & My.Resources.R10_TIT_TOTAL_FATURADO.Trim & Space(2) & FormatoMoney(sTotal, 12))

               ' Comissao is shown on its own line and is never added to the invoiced total or the
               ' grand total.
               Valor = Converte.CToDec(dr.Item("Comissao"))
               If Valor > 0 Then
                  ListaRegistro("")
                  ListaRegistro(Space(4) & My.Resources.R10_TIT_SERVICO_DE_MESA.Trim & Space(2) & FormatoMoney(Valor, 12))
               End If
               If CCorrente > 0.009 Then
                  ' After the loop Item equals TotItens, so this prints the label appended at that
                  ' index, provided TotItens matched the array length.
                  ListaRegistro(Space(4) & aNomeItem(Item) & Space(2) & FormatoMoney(CCorrente, 12))
                  sTotal += CCorrente
                  sTotal = Math.Round(sTotal, 2)
                  ListaRegistro(Space(4) & Tracinho)
                  ListaRegistro(Space(4) & My.Resources.R10_TIT_TOTAL_GERAL.Trim & Space(2) & FormatoMoney(sTotal, 12))
               Else
                  ListaRegistro(Space(4) & Tracinho)
               End If

            Else
               Texto = New StringBuilder
               Tracinho = New String("-", 40)
               ArranjaNomeItem(aNomeItem, 27)
               MontaTexto(Texto, Tracinho)
               MontaTexto(Texto, titulo)
               MontaTexto(Texto, Oper_Diversas.DataStr(DataIni, True, False, True) & _Prep_a_ & Oper_Diversas.DataStr(DataFim, True, False, True))
               MontaTexto(Texto, Tracinho)
               For Item = 0 To TotItens - 1
                  Valor = Converte.CToDec(dr.Item("Vlr" & Item.ToString("00")))
                  If Not Valor.Equals(0D) Then
                     MontaTexto(Texto, aNomeItem(Item) & Space(1) & FormatoMoney(Valor, 12))
                     sTotal += Valor
                  End If
               Next
               sTotal = Math.Round(sTotal, 2)
               MontaTexto(Texto, Tracinho)
               MontaTexto(Texto, My.Resources.R10_TIT_TOTAL_FATURADO.Trim & FormatoMoney(sTotal, 12))

               Valor = Converte.CToDec(dr.Item("Comissao"))
               If Valor > 0 Then
                  SaltaLinha(Texto)
                  MontaTexto(Texto, My.Resources.R10_TIT_SERVICO_DE_MESA.Trim & FormatoMoney(Valor, 12))
               End If
               ' The printed version follows the same steps as the monitor one, with one space
               ' instead of two before the amounts.
               If CCorrente > 0.009 Then
                  MontaTexto(Texto, aNomeItem(Item) & Space(1) & FormatoMoney(CCorrente, 12))
                  sTotal += CCorrente
                  sTotal = Math.Round(sTotal, 2)
                  MontaTexto(Texto, Tracinho)
                  MontaTexto(Texto, My.Resources.R10_TIT_TOTAL_GERAL.Trim() & FormatoMoney(sTotal, 12))
               Else
                  MontaTexto(Texto, Tracinho)
               End If
               SaltaLinha(Texto, Salto)
               If m_Inicial.gbPrintModovb6 Then
                  ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
                  PrintVB6.Imprime(Texto.ToString(), Impresso, Impressora, Tamfont, _FontStyle,
                                   _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
               Else
                  Imprime.PrintDocumento(Texto.ToString(), Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                         _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                         _FontStyle, _GraphicsUnit)
               End If
            End If


         End If
         dr.Close()

      Catch ex As Exception
         If Not ex.Message = String.Empty Then
            MessageBox.Show(ex.Message, "Relatorios.RelatorioResumoFaturamento")
         End If
      Finally
         cn.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Negative ContaCorrente values in the interval are credits, and their sum is returned as a
   ''' positive amount: -30.00 and -20.00 give 50.00. A null sum leaves CCorrente and the names
   ''' unchanged. Errors are ignored.
   ''' </summary>
   Private Sub LerCreditosContaCorrente(ByRef cn As OleDbConnection,
                                        ByRef aNomeItem() As String,
                                        ByRef CCorrente As Decimal,
                                        ByVal DataIni As Date,
                                        ByVal DataFim As Date)
      Dim dr As OleDbDataReader
      Dim msg2 As String
      Dim Totcol As Integer

      Try
         msg2 = "SELECT SUM(Valor) AS Credito FROM ContaCorrente WHERE Valor < 0 AND Data BETWEEN @DataIni AND @DataFim"
         dr = Oper_Dados.GetDataReader(cn, msg2, "@DataIni", DataIni, "@DataFim", DataFim)
         If dr.Read AndAlso Not Information.IsDBNull(dr.Item("Credito")) Then
            Totcol = aNomeItem.Length
            ' ReDim Preserve grows the array by one slot and keeps the existing names.
            ReDim Preserve aNomeItem(Totcol)
            aNomeItem(Totcol) = "Recebido Conta Corrente"
            CCorrente = Math.Abs(Converte.CToDec(dr.Item("Credito")))
         End If
         dr.Close()
      Catch ex As Exception
      End Try
   End Sub

   ''' <summary>
   ''' Sums TaxaServico per Garcons row over a chosen interval. The daily (1) and monthly (2)
   ''' options sum Valor; Opcao 3 sums Total under the billing heading. Rows with a sum that is not
   ''' positive are left out.
   ''' </summary>
   Public Sub RelatorioResumoGarcom(ByVal Opcao As Integer,
                                    ByVal NoMonitor As Boolean)
      Dim cn As OleDbConnection
      Dim DataFim, DataIni As Date
      Dim titulo As String = String.Empty
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer
      Dim titulo2 As String

      DataIni = Now
      DataFim = Now
      titulo = String.Empty
      titulo2 = My.Resources.R11_TIT_SERV_MESA.Trim
      If Opcao = 1 Then
         titulo = My.Resources.R11_TIT_RESUMO_DIARIO_GARCOM
         If Not SelecionaIntervalo(DataIni, DataFim, titulo, Opcao) Then
            Exit Sub
         End If
      ElseIf Opcao = 2 Then
         titulo = My.Resources.R11_TIT_RESUMO_MENSAL_GARCOM
         If Not SelecionaPeriodo(DataIni, DataFim, titulo, Opcao) Then
            Exit Sub
         End If
      ElseIf Opcao = 3 Then
         titulo = My.Resources.R11_TIT_RESUMO_POR_GARCOM
         titulo2 = My.Resources.R11_TIT_FATURAMENTO.Trim
         If Not SelecionaIntervalo(DataIni, DataFim, titulo, Opcao) Then
            Exit Sub
         End If
      End If

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3

      If Not NoMonitor Then
         If Not SelecionaImpressora(kLocalRelat, 1, Impresso, Impressora, Tamfont, Salto) Then
            Exit Sub
         End If
         ' Confirma Impressão
         Dim resposta As DialogResult
         resposta = MessageBox.Show(My.Resources.ALL_REL_TIT_CONFIRME_IMPRESSAO, titulo, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
         If resposta = DialogResult.No Then
            Exit Sub
         End If
      End If

      Dim Texto As StringBuilder
      Dim Traco As String
      Dim Dr As OleDbDataReader
      Dim Msg As String
      Dim TotGarcom, TaxaServ As Decimal

      cn = Nothing
      Try
         If Not Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Throw New Exception(String.Empty)
         End If

         TotGarcom = 0
         TaxaServ = 0

         ' Both queries group by Id_Garcom and name. Only the summed column differs, Total or
         ' Valor.
         If (Opcao = 3) Then
            Msg = "SELECT t.Id_Garcom, g.Nome, SUM(t.Total) AS Soma " &
                          "FROM TaxaServico AS t INNER JOIN Garcons AS g  ON t.Id_Garcom = g.Id_Garcom " &
                          "WHERE t.Data BETWEEN @DataIni AND @DataFim " &
                          "GROUP BY t.Id_Garcom, g.Nome " &
                          "ORDER BY g.Nome"
         Else
            Msg = "SELECT t.Id_Garcom, g.Nome, SUM(t.Valor) AS Soma " &
                          "FROM TaxaServico AS t INNER JOIN Garcons AS g  ON t.Id_Garcom = g.Id_Garcom " &
                          "WHERE t.Data BETWEEN @DataIni AND @DataFim " &
                          "GROUP BY t.Id_Garcom, g.Nome " &
                          "ORDER BY g.Nome"
         End If

         Dr = Oper_Dados.GetDataReader(cn, Msg, "@DataIni", DataIni, "@DataFim", DataFim)
         If NoMonitor Then
            Traco = New String("-", 41)
            titulo2 = My.Resources.R11_TIT_GARCOM & Space(25) & titulo2
            ConfiguraListaMonitor(titulo, 500, 600)
            ListaRegistro("")
            ListaRegistro(Space(4) & titulo)
            ListaRegistro(Space(4) & Traco)
            ListaRegistro(Space(4) & Oper_Diversas.DataStr(DataIni, True, False, False) & _Prep_a_ & Oper_Diversas.DataStr(DataFim, True, False, False))
            ListaRegistro(Space(4) & Traco)
            ListaRegistro(Space(4) & titulo2)
            ListaRegistro(Space(4) & Traco)

            While Dr.Read
               TaxaServ = Converte.CToDec(Dr.Item("Soma"))
               If TaxaServ > 0 Then
                  ListaRegistro(Space(4) & FormatoStr(Dr.Item("Nome").ToString, 30) & Space(1) & FormatoMoney(TaxaServ, 10))
                  TotGarcom += TaxaServ
               End If
            End While
            ListaRegistro(Space(4) & Traco)
            ListaRegistro(Space(17) & "TOTAL .......:" & Space(2) & FormatoMoney(TotGarcom, 12))
         Else
            Texto = New StringBuilder
            Traco = New String("-", 40)
            ' The printed title and heading replace Ç and ç with C and c. The monitor version
            ' keeps them.
            titulo = titulo.Replace("Ç", "C").Replace("ç", "c")
            titulo = titulo.Replace("Ç", "C")

            titulo2 = My.Resources.R11_TIT_GARCOM & Space(24) & titulo2
            titulo2 = titulo2.Replace("Ç", "C").Replace("ç", "c")

            MontaTexto(Texto, Traco)
            MontaTexto(Texto, titulo)
            MontaTexto(Texto, Oper_Diversas.DataStr(DataIni, True, True, True) & _Prep_a_ & Oper_Diversas.DataStr(DataFim, True, True, True))
            MontaTexto(Texto, Traco)
            MontaTexto(Texto, titulo2)
            MontaTexto(Texto, Traco)

            While Dr.Read
               TaxaServ = Converte.CToDec(Dr.Item("Soma"))
               If TaxaServ > 0 Then
                  MontaTexto(Texto, FormatoStr(Dr.Item("Nome"), 29) & Space(1) & FormatoMoney(TaxaServ, 10))
                  TotGarcom += TaxaServ
               End If
            End While
            MontaTexto(Texto, Traco)
            MontaTexto(Texto, Space(13) & "TOTAL ......:" & Space(2) & FormatoMoney(TotGarcom, 12))
            MontaTexto(Texto, Traco)
            SaltaLinha(Texto, Salto)
            If m_Inicial.gbPrintModovb6 Then
               ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
               PrintVB6.Imprime(Texto.ToString(), Impresso, Impressora, Tamfont, _FontStyle,
                                 _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
            Else
               Imprime.PrintDocumento(Texto.ToString(), Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                      _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                      _FontStyle, _GraphicsUnit)
            End If
         End If
         Dr.Close()
      Catch Ex As Exception
         If Not Ex.Message = String.Empty Then
            MessageBox.Show(Ex.Message, "Relatorios.RelatorioResumoGarcom")
         End If
      Finally
         cn.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Sums TotalConta per account over a day interval (Opcao 1) or a month (Opcao 2). Only accounts
   ''' with a positive total are listed and added.
   ''' </summary>
   Public Sub RelatorioResumoConta(ByVal Opcao As Integer,
                                   ByVal NoMonitor As Boolean)

      Dim cn As OleDbConnection
      Dim DataFim, DataIni As Date
      Dim titulo As String = String.Empty
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer
      Dim Dr As OleDbDataReader
      Dim Msg As String
      Dim TotGeral, Cht As Decimal
      Dim Texto As StringBuilder
      Dim Traco As String

      DataIni = Now
      DataFim = Now
      If Opcao = 1 Then
         titulo = My.Resources.R12_TIT_RESUMO_DIARIO_CONTA
         If Not SelecionaIntervalo(DataIni, DataFim, titulo, Opcao) Then
            Exit Sub
         End If
      ElseIf Opcao = 2 Then
         titulo = My.Resources.R12_TIT_RESUMO_MENSAL_CONTA
         If Not SelecionaPeriodo(DataIni, DataFim, titulo, Opcao) Then
            Exit Sub
         End If
      End If

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3

      If Not NoMonitor Then
         If Not SelecionaImpressora(kLocalRelat, 1, Impresso, Impressora, Tamfont, Salto) Then
            Exit Sub
         End If
         ' Confirma Impressão
         Dim resposta As DialogResult
         resposta = MessageBox.Show(My.Resources.ALL_REL_TIT_CONFIRME_IMPRESSAO, titulo, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
         If resposta = DialogResult.No Then
            Exit Sub
         End If
      End If

      cn = Nothing
      Try
         If Not Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Throw New Exception(String.Empty)
         End If

         TotGeral = 0
         Cht = 0

         ' Comissao is summed as well, but only Total is shown and added.
         Msg = "SELECT f.Id_Conta, c.Nome, SUM(f.Comissao) AS Comissao, " &
               "SUM(f.TotalConta) AS Total " &
               "FROM Faturamento AS f INNER JOIN Contas AS c ON f.Id_Conta = c.Id_Conta " &
               "WHERE f.Data BETWEEN @DataIni AND @DataFim " &
               "GROUP BY f.Id_Conta, c.Nome " &
               "ORDER BY f.Id_Conta"

         Dr = Oper_Dados.GetDataReader(cn, Msg, "@DataIni", DataIni, "@DataFim", DataFim)
         If NoMonitor Then
            Traco = New String("-", 41)
            ConfiguraListaMonitor(titulo, 500, 320)
            ListaRegistro("")
            ListaRegistro(Space(4) & titulo)
            ListaRegistro(Space(4) & Traco)
            ListaRegistro(Space(4) & Oper_Diversas.DataStr(DataIni, True, False, False) & _Prep_a_ & Oper_Diversas.DataStr(DataFim, True, False, False))
            ListaRegistro(Space(4) & Traco)
            While Dr.Read
               Cht = Converte.CToDec(Dr.Item("Total"))
               If Cht > 0 Then
                  ListaRegistro(Space(4) & FormatoStr(Dr.Item("Nome"), 30) & Space(1) & FormatoMoney(Cht, 10))
                  TotGeral += Cht
               End If
            End While
            ListaRegistro(Space(4) & Traco)
            ListaRegistro(Space(17) & "TOTAL .......:" & Space(2) & FormatoMoney(TotGeral, 12))
         Else
            Texto = New StringBuilder
            ' Capacity sets only the builder's starting size. The text grows well beyond 40
            ' characters.
            Texto.Capacity = 40
            Traco = New String("-", 40)
            MontaTexto(Texto, Traco)
            MontaTexto(Texto, titulo)
            MontaTexto(Texto, Oper_Diversas.DataStr(DataIni, True, False, True) & _Prep_a_ & Oper_Diversas.DataStr(DataFim, True, False, True))
            MontaTexto(Texto, Traco)

            Msg = My.Resources.R12_TIT_DETALHE_RESUMO
            ' The resource's {0} placeholder takes three characters and is replaced by the spaces
            ' that bring the line to 40. A 25-character resource leaves 22 visible characters and
            ' gets 18 spaces.
            Dim Tam As Integer = 40 - (Msg.Length - 3)
            Msg = String.Format(Msg, Space(Tam))

            MontaTexto(Texto, Msg)
            MontaTexto(Texto, Traco)
            While Dr.Read
               Cht = Converte.CToDec(Dr.Item("Total"))
               If Cht > 0 Then
                  MontaTexto(Texto, FormatoStr(Dr.Item("Nome"), 29) & Space(1) & FormatoMoney(Cht, 10))
                  TotGeral += Cht
               End If
            End While
            MontaTexto(Texto, Traco)
            MontaTexto(Texto, Space(13) & "TOTAL ......:" & Space(2) & FormatoMoney(TotGeral, 12))
            MontaTexto(Texto, Traco)
            SaltaLinha(Texto, Salto)
            If m_Inicial.gbPrintModovb6 Then
               ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
               PrintVB6.Imprime(Texto.ToString(), Impresso, Impressora, Tamfont, _FontStyle,
                                 _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
            Else
               Imprime.PrintDocumento(Texto.ToString(), Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                              _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                              _FontStyle, _GraphicsUnit)
            End If
         End If
         Dr.Close()

      Catch ex As Exception
         If Not ex.Message = String.Empty Then
            MessageBox.Show(ex.Message, "Relatorios.RelatorioResumoConta")
         End If
      Finally
         cn.Close()
      End Try

   End Sub

   ''' <summary>
   ''' Lists open accounts with their item total, the service computed per row in SQL from each
   ''' rate, and the sum of both. Accounts whose item total is not positive are left out of the list
   ''' and the totals.
   ''' </summary>
   Public Sub RelatorioTotalContaAbertas(ByVal NoMonitor As Boolean)
      Dim cn As OleDbConnection
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer
      Dim titulo As String

      titulo = My.Resources.R13_TIT_TOTAL_DAS_CONTAS
      '
      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3

      If Not NoMonitor Then
         If Not SelecionaImpressora(kLocalRelat, 1, Impresso, Impressora, Tamfont, Salto) Then
            Exit Sub
         End If
         Dim resposta As DialogResult
         resposta = MessageBox.Show(My.Resources.ALL_REL_TIT_CONFIRME_IMPRESSAO, titulo, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
         If resposta = DialogResult.No Then
            Exit Sub
         End If
      End If

      cn = Nothing
      Try
         If Not Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Throw New Exception(String.Empty)
         End If
         '
         Dim Traco As String
         Dim Msg As String
         Dim Dr As OleDbDataReader
         Dim Texto As StringBuilder
         Dim TotConta, TotServ, Cht, ChtServ As Decimal

         TotConta = 0
         TotServ = 0
         Cht = 0
         ChtServ = 0

         Traco = New String("-", 54)
         ' The service is summed unrounded in SQL. Only the printed amounts are formatted to two
         ' decimals.
         Msg = "SELECT cm.Id_Conta, SUM(cm.Quantidade * cm.Preco) AS Total, SUM((cm.Quantidade * cm.Preco * cm.TaxaServico)/100) AS ValorServico, ct.Nome " &
               "FROM Comanda AS cm INNER JOIN Contas AS ct ON cm.Id_Conta = ct.Id_Conta " &
               "WHERE ct.Aberta AND cm.Controle <> '*' " &
               "GROUP BY cm.Id_Conta, ct.Nome " &
               "ORDER BY cm.Id_Conta"

         Dr = Oper_Dados.GetDataReader(cn, Msg)
         If NoMonitor Then
            ConfiguraListaMonitor(titulo, 600, 320)
            ListaRegistro("")
            ListaRegistro(Space(2) & My.Resources.R13_TIT_TOTAL_CONTAS_EM.Trim & Space(1) & Oper_Diversas.DataStr(Now, True, False, False))
            ListaRegistro(Space(2) & Traco)
            ListaRegistro(Space(2) & My.Resources.R13_TIT_DETALHE_1_CONTAS_ABERTA)
            ListaRegistro(Space(2) & Traco)
            While Dr.Read
               Cht = Converte.CToDec(Dr.Item("Total"))
               If Cht > 0 Then
                  ChtServ = Converte.CToDec(Dr.Item("ValorServico"))
                  ListaRegistro(Space(2) & FormatoStr(Dr.Item("Nome"), 23) & FormatoMoney(Cht, 10) & Space(1) & FormatoMoney(ChtServ, 8) & Space(1) & FormatoMoney(Cht + ChtServ, 11))
                  TotConta += Cht
                  TotServ += ChtServ
               End If
            End While
            ListaRegistro(Space(2) & Traco)
            ListaRegistro(Space(2) & "TOTAL .............:" & Space(2) & FormatoMoney(TotConta, 11) & Space(1) & FormatoMoney(TotServ, 8) & Space(1) & FormatoMoney(TotConta + TotServ, 11))
         Else
            Texto = New StringBuilder
            Texto.Capacity = 40
            Traco = New String("-", 40)
            MontaTexto(Texto, Traco)
            MontaTexto(Texto, My.Resources.R13_TIT_TOTAL_CONTAS_EM.Trim & Space(1) & Oper_Diversas.DataStr(Now, True, False, False))
            MontaTexto(Texto, Traco)
            MontaTexto(Texto, My.Resources.R13_TIT_DETALHE_2_CONTAS_ABERTAS)
            MontaTexto(Texto, Traco)
            While Dr.Read
               Cht = Converte.CToDec(Dr.Item("Total"))
               If Cht > 0 Then
                  ChtServ = Converte.CToDec(Dr.Item("ValorServico"))
                  MontaTexto(Texto, FormatoStr(Dr.Item("Nome"), 10) & FormatoMoney(Cht, 10) & Space(1) & FormatoMoney(ChtServ, 8) & Space(1) & FormatoMoney(Cht + ChtServ, 10))
                  TotConta += Cht
                  TotServ += ChtServ
               End If
            End While
            MontaTexto(Texto, Traco)
            MontaTexto(Texto, "TOTAL...:" & FormatoMoney(TotConta, 11) & Space(1) & FormatoMoney(TotServ, 8) & FormatoMoney(TotConta + TotServ, 11))
            MontaTexto(Texto, Traco)
            SaltaLinha(Texto, Salto)
            If m_Inicial.gbPrintModovb6 Then
               ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
               PrintVB6.Imprime(Texto.ToString(), Impresso, Impressora, Tamfont, _FontStyle,
                                _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
            Else
               Imprime.PrintDocumento(Texto.ToString(), Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                      _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                      _FontStyle, _GraphicsUnit)
            End If
         End If
         Dr.Close()

      Catch ex As Exception
         If Not ex.Message = String.Empty Then
            MessageBox.Show(ex.Message, "Relatorios.RelatorioTotalContasAbertas")
         End If
      Finally
         cn.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Groups the ComandaFechada sales in an interval by product Aliquota and applies each rate to
   ''' its sum, so 1,000.00 at 18 gives 180.00. The rates and taxes are listed with their totals.
   ''' </summary>
   Public Sub RelatorioResumoImpostos(ByVal NoMonitor As Boolean)
      Dim cn As OleDbConnection
      Dim DataIni, DataFim As Date
      Dim titulo As String = My.Resources.R14_TIT_RESUMO_DOS_IMPOSTOS.Trim
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer

      ' These previous-month defaults are replaced by SelecionaIntervalo, which with Opcao 2
      ' proposes the previous month aligned to the closing hour.
      DataIni = Oper_Diversas.DataInicioMes(DateAdd(DateInterval.Month, -1, Today))
      '
      DataFim = Oper_Diversas.DataFimMes(DataIni)
      If Not SelecionaIntervalo(DataIni, DataFim, titulo, 2) Then
         Exit Sub
      End If

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3

      If Not NoMonitor Then
         If Not SelecionaImpressora(kLocalRelat, 1, Impresso, Impressora, Tamfont, Salto) Then
            Exit Sub
         End If
         Dim resposta As DialogResult
         resposta = MessageBox.Show(My.Resources.ALL_REL_TIT_CONFIRME_IMPRESSAO, titulo, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
         If resposta = DialogResult.No Then
            Exit Sub
         End If
      End If

      Dim Aliq As Decimal
      Dim Dr As OleDbDataReader
      Dim Total, Total_imp, Taxa, Imposto As Decimal
      Dim Traco, Msg, Mens As String
      Dim Texto As StringBuilder
      Dim tam As Integer

      cn = Nothing
      Try
         If Not Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Throw New Exception(String.Empty)
         End If
         Total_imp = 0
         Taxa = 0
         Imposto = 0
         Aliq = 0
         Total = 0
         '
         Traco = New String("-", 40)
         '
         Msg = "SELECT p.Aliquota, SUM(c.Quantidade * c.Preco) AS Valor " &
               "FROM ComandaFechada AS c INNER JOIN Produtos AS p ON p.Id_Produto = c.Id_Produto " &
               "WHERE ((c.Data BETWEEN @DataIni AND @DataFim) AND c.Controle <> '*') " &
               "GROUP BY p.Aliquota " &
               "ORDER BY p.Aliquota"
         '
         Dr = Oper_Dados.GetDataReader(cn, Msg, "@DataIni", DataIni, "@DataFim", DataFim)
         ' The monitor rule widens to the length of the period text when that is longer than 41
         ' characters.
         If NoMonitor Then
            Mens = Oper_Diversas.DataStr(DataIni, True, False, False) & _Prep_a_ & Oper_Diversas.DataStr(DataFim, True, False, False)
            Mens = Mens.Trim
            tam = 41
            If Mens.Length > tam Then tam = Mens.Length

            Traco = New String("-", tam)
            ConfiguraListaMonitor(titulo, 500, 320)
            ListaRegistro("")
            ListaRegistro(Space(4) & titulo)
            ListaRegistro(Space(4) & Traco)
            ListaRegistro(Space(4) & Mens)
            ListaRegistro(Space(4) & Traco)
            ListaRegistro(Space(4) & My.Resources.R14_TIT_DETALHE_1_RESUMO.Trim)
            ListaRegistro(Space(4) & Traco)
            While Dr.Read
               Total = Converte.CToDec(Dr.Item("Valor"))
               Aliq = Converte.CToDec(Dr.Item("Aliquota"))
               ' The tax is kept unrounded. FormatoMoney shows two decimals, and the total adds
               ' the unrounded values.
               Imposto = (Total * Aliq) / 100
               ListaRegistro(Space(6) & FormatoStr(Dr.Item("Aliquota"), 5) & Space(5) & FormatoMoney(Total, 14) & Space(1) & FormatoMoney(Imposto, 14))
               Total_imp += Total
               Taxa += Imposto
            End While     'fim do laço While
            'Final da impressao para monitor
            ListaRegistro(Space(4) & Traco)
            ListaRegistro(Space(4) & "TOTAL.....:" & Space(1) & FormatoMoney(Total_imp, 14) & Space(1) & FormatoMoney(Taxa, 14))
         Else
            Texto = New StringBuilder
            MontaTexto(Texto, Traco)
            MontaTexto(Texto, titulo)
            MontaTexto(Texto, Oper_Diversas.DataStr(DataIni, True, True, True) & _Prep_a_ & Oper_Diversas.DataStr(DataFim, True, True, True))
            MontaTexto(Texto, Traco)
            MontaTexto(Texto, My.Resources.R14_TIT_DETALHE_2_RESUMO.Trim)
            MontaTexto(Texto, Traco)
            While Dr.Read
               Total = Converte.CToDec(Dr.Item("Valor"))
               Aliq = Converte.CToDec(Dr.Item("Aliquota"))
               Imposto = (Total * Aliq) / 100
               MontaTexto(Texto, Space(2) & FormatoStr(Dr.Item("Aliquota"), 5) & Space(5) & FormatoMoney(Total, 14) & Space(1) & FormatoMoney(Imposto, 13))
               Total_imp += Total
               Taxa += Imposto
            End While     'fim do laço While
            MontaTexto(Texto, Traco)
            MontaTexto(Texto, "TOTAL.....:" & Space(1) & FormatoMoney(Total_imp, 14) & Space(1) & FormatoMoney(Taxa, 13))
            MontaTexto(Texto, Traco)
            SaltaLinha(Texto, Salto)
            If m_Inicial.gbPrintModovb6 Then
               ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
               PrintVB6.Imprime(Texto.ToString(), Impresso, Impressora, Tamfont, _FontStyle,
                                _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
            Else
               Imprime.PrintDocumento(Texto.ToString(), Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                      _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                      _FontStyle, _GraphicsUnit)
            End If
         End If
         Dr.Close()
      Catch ex As Exception
         If Not ex.Message = String.Empty Then
            MessageBox.Show(ex.Message, "Relatorios.RelatorioResumoImpostos")
         End If
      Finally
         cn.Close()
      End Try
   End Sub

   Private Sub ConfiguraListaMonitor(ByVal Titulo As String,
                                     Optional ByVal iWidth As Integer = 500,
                                     Optional ByVal iHeight As Integer = 320)
      ' Resets frmMonitor for a new listing: size, title, empty list, restored from minimized,
      ' then shown and focused. Every on-screen report calls this before ListaRegistro.
      frmMonitor.Width = iWidth
      frmMonitor.Height = iHeight
      frmMonitor.Text = Titulo
      frmMonitor.ListBox1.Items.Clear()
      If frmMonitor.WindowState = FormWindowState.Minimized Then
         frmMonitor.WindowState = FormWindowState.Normal
      End If
      frmMonitor.Show()
      frmMonitor.Focus()
   End Sub

   Public Function SelecionaIntervalo(ByRef DataInicio As Date,
                                      ByRef DataFinal As Date,
                                      ByVal Titulo As String,
                                      ByVal Opcao As Integer,
                                      Optional ByVal ChaveAjuda As String = "") As Boolean
      'Caso tenha esse método seja mudado, deve ser feito o mesmo
      'nos forms frmAcessarFaturamento e frmAcessarFaturamento_Filtro
      Dim Resposta As DialogResult
      Dim DefSeleData As frmSelecaoPeriodoData
      Dim HoraFechamentoCaixa As String

      ' Proposes a range aligned to the closing hour and lets frmSelecaoPeriodoData change it. The
      ' ByRef dates take the form's values only on OK. With a closing hour of 06:00:00 on the
      ' 10th, Opcao 1 proposes the 9th at 06:00:01 to the 10th at 06:00:00. Other values propose
      ' the first of last month at 06:00:01 to the first of this month at 06:00:00.
      HoraFechamentoCaixa = GetHoraFechamentoCaixa()
      Dim HojeDefSele As Date
      HojeDefSele = Today
      If Opcao = 1 Then
         DataInicio = DateAdd(DateInterval.Day, -1, HojeDefSele)
         ' The date and hour are joined as text and converted back to Date, so the round trip
         ' follows the current culture's short date format.
         DataInicio = DataInicio.ToShortDateString & " " & HoraFechamentoCaixa
         DataInicio = DateAdd(DateInterval.Second, 1, DataInicio)

         DataFinal = HojeDefSele
         DataFinal = DataFinal.ToShortDateString & " " & HoraFechamentoCaixa
      Else
         DataInicio = DateAdd(DateInterval.Month, -1, HojeDefSele)
         DataInicio = Oper_Diversas.DataInicioMes(DataInicio)
         DataFinal = Oper_Diversas.DataFimMes(DataInicio)
         ' Adding a day to the month's last day gives the first of the next month, which the
         ' closing hour then completes.
         DataFinal = DateAdd(DateInterval.Day, +1, DataFinal)
         DataFinal = DataFinal.ToShortDateString & " " & HoraFechamentoCaixa
         DataInicio = DataInicio.ToShortDateString & " " & HoraFechamentoCaixa
         DataInicio = DateAdd(DateInterval.Second, 1, DataInicio)
      End If

      DefSeleData = New frmSelecaoPeriodoData
      DefSeleData.Data_Inicial = DataInicio
      DefSeleData.Data_Final = DataFinal
      DefSeleData.Titulo = Titulo

      DefSeleData.ChaveAjuda = ChaveAjuda

      Resposta = DefSeleData.ShowDialog
      If Resposta = DialogResult.OK Then
         DataInicio = DefSeleData.Data_Inicial
         DataFinal = DefSeleData.Data_Final
      End If
      DefSeleData.Dispose()

      Return Resposta = DialogResult.OK
   End Function

   Public Function SelecionaPeriodo(ByRef DataInicio As Date,
                                    ByRef DataFinal As Date,
                                    ByVal Titulo As String,
                                    ByVal Opcao As Integer,
                                    Optional ByVal ChaveAjuda As String = "") As Boolean
      'Caso tenha esse método seja mudado, deve ser feito o mesmo
      'nos forms frmAcessarFaturamento e frmAcessarFaturamento_Filtro
      Dim Resposta As DialogResult
      Dim DefSeleData As frmSelecaoData
      Dim Formato As String
      Dim HoraFechamentoCaixa As String

      ' Lets frmSelecaoData pick a day (Opcao 1), a month (2) or a day shown with its weekday (5).
      ' The form receives the closing hour, which is "00:00:00" for option 5, and returns both
      ' dates, which are taken only on OK.
      HoraFechamentoCaixa = GetHoraFechamentoCaixa()
      Dim HojeDefSele As Date
      HojeDefSele = Today
      Formato = Oper_Diversas.FormatoDataStr(False, True, False, False)
      If Opcao = 1 Then
         DataInicio = HojeDefSele
         ' This compares the current time with the closing hour as text. At 10:00:00 with a
         ' closing hour of 06:00:00, the proposed day is yesterday.
         If TimeString > HoraFechamentoCaixa Then
            DataInicio = DateAdd(DateInterval.Day, -1, DataInicio)
         End If
         Formato = "dd MMMM yyyy"
      ElseIf Opcao = 2 Then
         DataInicio = Oper_Diversas.DataInicioMes(DateAdd(DateInterval.Month, -1, HojeDefSele))
         Formato = "     MMMM yyyy"
      ElseIf Opcao = 5 Then
         HoraFechamentoCaixa = "00:00:00"
         DataInicio = Oper_Diversas.DataInicioMes(DateAdd(DateInterval.Month, -1, HojeDefSele))
         Formato = "dddd, dd MMMM yyyy"
      End If

      DefSeleData = New frmSelecaoData
      DefSeleData.Formato = DateTimePickerFormat.Custom
      DefSeleData.FormatoData = Formato
      DefSeleData.Data_Inicial = DataInicio
      DefSeleData.Titulo = Titulo
      DefSeleData.Opcao = Opcao
      DefSeleData.HoraFechamentoCaixa = HoraFechamentoCaixa

      DefSeleData.ChaveAjuda = ChaveAjuda

      Resposta = DefSeleData.ShowDialog
      If Resposta = DialogResult.OK Then
         DataInicio = DefSeleData.Data_Inicial
         DataFinal = DefSeleData.Data_Final
      End If
      DefSeleData.Dispose()

      Return Resposta = DialogResult.OK
   End Function

   Public Function GetHoraFechamentoCaixa() As String
      ' Returns the closing hour as text from Parametros. Text that cannot be converted to a Date
      ' is replaced by "00:00:00". Read errors are shown.
      Dim DataHora As String = String.Empty
      Dim cn As OleDbConnection
      Dim sSql As String
      Dim dr As OleDbDataReader

      cn = Nothing
      Try
         If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            sSql = "SELECT HoraFechamentoCaixa FROM Parametros WHERE Id = @Id"
            dr = Oper_Dados.GetDataReader(cn, sSql, "@Id", 1)
            If dr.Read Then
               DataHora = dr.Item("HoraFechamentoCaixa").ToString()
            End If
            dr.Close()
         End If
      Catch ex As Exception
         MessageBox.Show(ex.Message, " GetHoraFechamentoCaixa")
      Finally
         cn.Close()
      End Try
      'Se por acaso a horaDefinida não seja um formato correto,
      'forçamos o valor para "00:00:00"
      Dim DateHora As Date
      Try
         ' The assignment only tests the conversion. Its value is discarded.
         DateHora = DataHora
      Catch ex As Exception
         DataHora = "00:00:00"
      End Try
      Return DataHora
   End Function

   '----------------------------------------------------------------------------------------------------
   '---------------------------- CADASTROS ---------------------------------------------------------------
   '----------------------------------------------------------------------------------------------------
   Public Sub CadastroContas()
      ' Prints the Contas list with id, name and service rate, using the reports place. The header
      ' block appears only when there are rows.
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3
      If SelecionaImpressora(kLocalRelat, 1, Impresso, Impressora, Tamfont, Salto, 5) Then
         Dim cn As OleDbConnection
         Dim Msg As String
         Dim Especificacao As String
         Dim Dt As DataTable
         Dim Traco As String
         Dim Linha As String

         cn = Nothing
         If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Msg = String.Empty
            Try
               ' Ids of 100000 and above are excluded from the list.
               Especificacao = "SELECT Id_Conta, Nome, TaxaServico FROM Contas WHERE Id_Conta < @MaiorConta ORDER BY Id_Conta"
               Dt = Oper_Dados.GetDataTable(cn, Especificacao, "@MaiorConta", 100000)
               Traco = New String("-", 40)
               If Dt.Rows.Count > 0 Then
                  MontaTexto(Msg, Traco)
                  MontaTexto(Msg, CentraStr(My.Resources.R15_TIT_CADASTRO_CONTAS))
                  MontaTexto(Msg, Traco)
                  MontaTexto(Msg, My.Resources.R15_TIT_DETALHE_CONTAS.Trim)
                  MontaTexto(Msg, Traco)
               End If
               For Each row As DataRow In Dt.Rows
                  ' The account line is 6 + 2 + 25 + 3 + 2 + 1 = 39 columns, ending in the rate
                  ' followed by "%".
                  Linha = FormatoNum(row.Item("Id_Conta"), 6) &
                            Espaco(2) &
                            FormatoStr(row.Item("Nome"), 25) &
                            Espaco(3) &
                            FormatoNum(row.Item("TaxaServico"), 2) & "%"
                  MontaTexto(Msg, Linha)
               Next
               Dt.Dispose()
               MontaTexto(Msg, Traco)
               SaltaLinha(Msg, Salto)
               If m_Inicial.gbPrintModovb6 Then
                  ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
                  PrintVB6.Imprime(Msg, Impresso, Impressora, Tamfont, _FontStyle,
                                   _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
               Else
                  Imprime.PrintDocumento(Msg, Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                         _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                         _FontStyle, _GraphicsUnit)
               End If
            Catch ex As Exception
               MessageBox.Show(ex.Message, "Relatorios.CadastroContas")
            Finally
               cn.Close()
            End Try
         End If
      End If
   End Sub

   ''' <summary>
   ''' Prints every product with its id, name and price, ordered by name. The unit is read but not
   ''' printed.
   ''' </summary>
   Public Sub CadastroProdutos()
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3
      If SelecionaImpressora(kLocalRelat, 1, Impresso, Impressora, Tamfont, Salto, 5) Then
         Dim cn As OleDbConnection
         Dim Msg As String
         Dim Especificacao As String
         Dim Dt As DataTable
         Dim Traco As String
         Dim Linha As String

         cn = Nothing
         If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Msg = String.Empty
            Try
               Especificacao = "SELECT p.Id_Produto, p.Nome, u.Unidade, p.Preco " &
                               "FROM Produtos AS P INNER JOIN Unidade_Medidas AS u ON p.Id_Un = u.Id_Un " &
                               "ORDER By p.Nome"
               Dt = Oper_Dados.GetDataTable(cn, Especificacao)
               Traco = New String("-", 40)
               If Dt.Rows.Count > 0 Then
                  MontaTexto(Msg, Traco)
                  MontaTexto(Msg, CentraStr(My.Resources.R16_TIT_CADASTRO_PRODUTOS))
                  MontaTexto(Msg, Traco)
                  MontaTexto(Msg, My.Resources.R16_TIT_DETALHE_PRODUTOS.Trim)
                  MontaTexto(Msg, Traco)
               End If
               For Each row As DataRow In Dt.Rows
                  ' The product line is 5 + 1 + 25 + 1 + 8 = 40 columns.
                  Linha = FormatoNum(row.Item("Id_Produto"), 5) &
                            Espaco(1) &
                            FormatoStr(row.Item("Nome"), 25) &
                            Espaco(1) &
                            FormatoMoney(row.Item("Preco"), 8)
                  MontaTexto(Msg, Linha)
               Next
               Dt.Dispose()
               MontaTexto(Msg, Traco)
               SaltaLinha(Msg, Salto)
               If m_Inicial.gbPrintModovb6 Then
                  ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
                  PrintVB6.Imprime(Msg, Impresso, Impressora, Tamfont, _FontStyle,
                                 _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
               Else
                  Imprime.PrintDocumento(Msg, Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                         _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                         _FontStyle, _GraphicsUnit)
               End If
            Catch ex As Exception
               MessageBox.Show(ex.Message, "Relatorio.CadastroProdutos")
            Finally
               cn.Close()
            End Try
         End If
      End If
   End Sub

   ''' <summary>
   ''' Prints the Garcons list with id, name and Matricula, leaving out Id_Garcom 0.
   ''' </summary>
   Public Sub CadastroGarcons()
      Dim Impresso, Impressora As String
      Dim Tamfont, Salto As Integer

      Impresso = "Generic / Text Only"
      Impressora = "Courier New"
      Tamfont = 8
      Salto = 3
      If SelecionaImpressora(kLocalRelat, 1, Impresso, Impressora, Tamfont, Salto, 5) Then
         Dim cn As OleDbConnection
         Dim Msg As String
         Dim Especificacao As String
         Dim Dt As DataTable
         Dim Traco As String
         Dim Linha As String

         cn = Nothing
         If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
            Msg = String.Empty
            Try
               Especificacao = "SELECT Id_Garcom, Nome, Matricula FROM Garcons WHERE Id_Garcom > 0 ORDER BY Nome"
               Dt = Oper_Dados.GetDataTable(cn, Especificacao)
               Traco = New String("-", 40)
               If Dt.Rows.Count > 0 Then
                  SelecionaImpressora(kLocalRelat, 1, Impresso, Impressora, Tamfont, Salto, 5)
                  MontaTexto(Msg, Traco)
                  MontaTexto(Msg, CentraStr(My.Resources.R17_TIT_CADASTRO_GARCONS))
                  MontaTexto(Msg, Traco)
                  MontaTexto(Msg, My.Resources.R17_TIT_DETALHE_GARCONS.Trim)
                  MontaTexto(Msg, Traco)
               End If
               For Each row As DataRow In Dt.Rows
                  ' The line is 4 + 1 + 28 + 1 + 6 = 40 columns.
                  Linha = FormatoNum(row.Item("Id_Garcom"), 4) &
                            Espaco(1) &
                            FormatoStr(row.Item("Nome"), 28) &
                            Espaco(1) &
                            FormatoNum(row.Item("Matricula"), 6)
                  MontaTexto(Msg, Linha)
               Next
               Dt.Dispose()
               MontaTexto(Msg, Traco)
               SaltaLinha(Msg, Salto)
               If m_Inicial.gbPrintModovb6 Then
                  ' Imprime pelo modo antigo é o método original. Funciona no Windows 7 e anteriores
                  PrintVB6.Imprime(Msg, Impresso, Impressora, Tamfont, _FontStyle,
                                 _MargemSuperior, _MargemEsquerda, _ModoImpressao, -4)
               Else
                  Imprime.PrintDocumento(Msg, Impresso, Impressora, Tamfont, _NomePapel, _MargemSuperior,
                                         _MargemEsquerda, _LarguraPapel, _AlturaPapel, _MargemInferior, _ModoImpressao,
                                         _FontStyle, _GraphicsUnit)
               End If
            Catch ex As Exception
               MessageBox.Show(ex.Message, "Relatório cadastro de garçons")
            Finally
               cn.Close()
            End Try
         End If
      End If
   End Sub

   '----------------------------------------------------------------------------------------------------
   '---------------------------- FUNÇÕES PRIVADAS --------------------------------------------------------
   '----------------------------------------------------------------------------------------------------
   Private Function SelecionaImpressora(ByVal iOpcaoLocal As Integer,
                                        ByRef Id_Local As Integer,
                                        ByRef Impressora As String,
                                        ByRef Fonte As String,
                                        ByRef TamanhoFonte As Integer,
                                        ByRef SaltoFinal As Integer,
                                        Optional ByRef TempoCancelarPedido As Integer = 5,
                                        Optional ByRef NumeroRelatorio As Integer = 0,
                                        Optional ByVal iOrigem As Integer = 0,
                                        Optional ByRef NomeLocal As String = "",
                                        Optional ByRef iOndeEnviarPedido As Integer = 0,
                                        Optional ByRef id_ReplicarPedido As Integer = 0) As Boolean
      ' Chooses where and how to print, and returns the place's EnviarRelatorio flag. The place is
      ' found by name for the cashier, slip and report places, or by Id_Local otherwise, with a
      ' fallback to place 1. When enabled, it fills the ByRef printer, font, size, final skip,
      ' cancel time, destination and replica place. It then lets this terminal's LocalTerminal row
      ' override these and the page fields. For origins 1, 2, 4 and 5, when NumeroRelatorio is 0,
      ' it draws a number.
      Dim dr As DataRow
      Dim Local As String
      Dim key As Object = Nothing
      Dim value As Object = Nothing
      'iOndeEnviarPedido retorna como enviar o pedido:
      '0==tudo no pedido; 1==Só no monitor; 2==tudo no pedido e no monitor simultaneamente
      Select Case iOpcaoLocal
         Case kLocalCaixa
            Local = "SELECT * FROM Locais WHERE UCASE(Nome) = 'CAIXA'"
         Case kLocalFicha
            Local = "SELECT * FROM Locais WHERE UCASE(Nome) = 'FICHA'"
         Case kLocalRelat
            Local = "SELECT * FROM Locais WHERE UCase(Nome) = 'RELATORIOS' OR UCASE(Nome) = 'RELATÓRIOS'"
         Case Else
            Local = "SELECT * FROM Locais WHERE Id_Local = @Id_Local"
            key = "@Id_Local"
            value = Id_Local
      End Select
      Dim retorno As Boolean = False
      Dim cn As OleDbConnection = Nothing
      Dim dt1 As DataTable = Nothing
      Dim BuscaLocal As Integer
      If Conexao.AbreConexaoBancoDados(cn, True, Nothing) Then
         Try
            dt1 = Oper_Dados.GetDataTable(cn, Local, key, value)
            BuscaLocal = 0
            Local = "SELECT * FROM Locais WHERE Id_Local = @Id_Local"
            key = "@Id_Local"
            ' At most two lookups by id are made: one with the given Id_Local and, if that is
            ' empty, one with place 1. Id_Local is ByRef, so the caller sees the place actually
            ' used. If no row is found at all, Rows(0) fails, the error is shown and False is
            ' returned.
            While dt1.Rows.Count <= 0 AndAlso BuscaLocal <= 1
               value = Id_Local
               dt1 = Oper_Dados.GetDataTable(cn, Local, key, value)
               If dt1.Rows.Count = 0 Then
                  Id_Local = 1
               End If
               BuscaLocal += 1
            End While
            dr = dt1.Rows(0)
            Id_Local = dr.Field(Of Integer)("Id_Local")
            ' Every setting below is read only when the place sends reports. Otherwise the
            ' caller's defaults remain, apart from Id_Local and NomeLocal.
            retorno = dr.Field(Of Boolean)("EnviarRelatorio")
            NomeLocal = dr.Field(Of String)("Nome") & String.Empty
            If retorno Then
               SaltoFinal = Converte.CToInt(dr.Item("SaltoFinalRelatorio"), 6)
               TempoCancelarPedido = Converte.CToInt(dr.Item("TempoCancelarPedido"), 5)
               iOndeEnviarPedido = Converte.CToInt(dr.Item("OndeEnviarPedido"), 0)
               Impressora = dr.Field(Of String)("Impressora") & String.Empty
               Fonte = dr.Field(Of String)("Fonte") & String.Empty
               TamanhoFonte = Converte.CToInt(dr.Item("TamanhoFonte"), 8)
               Try
                  ' If Id_ReplicarPedido is null the read fails silently and the caller's value
                  ' stays. EnviaPedidoProdutos gets 0 only when it passed 0 in.
                  id_ReplicarPedido = dr.Field(Of Integer)("Id_ReplicarPedido")
               Catch ex As Exception
               End Try

               Dim dt2 As DataTable
               Local = "SELECT Impressora, Fonte, TamanhoFonte, CaracterSaltoLinha, NomePapel, PapelTop, PapelLeft, PapelBottom, LarguraPapel, AlturaPapel, ModoImpressao, FontStyle, GraphicsUnit " &
                       "FROM LocalTerminal " &
                       "WHERE (Id_Terminal = @Id_Terminal AND Id_Local = @Id_Local)"
               ' This terminal's settings for the place take precedence over the place's own
               ' printer, font and size. The page fields set here persist on the instance.
               dt2 = Oper_Dados.GetDataTable(cn, Local, "@Id_Terminal", m_Inicial.gidComputador, "@Id_Local", Id_Local)
               If dt2.Rows.Count > 0 Then
                  dr = dt2.Rows(0)
                  Impressora = dr.Field(Of String)("Impressora") & String.Empty
                  Fonte = dr.Field(Of String)("Fonte") & String.Empty
                  TamanhoFonte = Converte.CToInt(dr.Item("TamanhoFonte"), 8)
                  _CaracterSaltoLinha = dr.Item("CaracterSaltoLinha").ToString
                  _NomePapel = dr.Field(Of String)("NomePapel") & String.Empty
                  _MargemEsquerda = Converte.CToInt(dr.Item("PapelLeft"), 0)
                  _LarguraPapel = Converte.CToInt(dr.Item("LarguraPapel"), 0)
                  _AlturaPapel = Converte.CToInt(dr.Item("AlturaPapel"), 0)
                  _MargemSuperior = Converte.CToInt(dr.Item("PapelTop"), 0)
                  _MargemInferior = Converte.CToInt(dr.Item("PapelBottom"), 0)
                  _ModoImpressao = dr.Item("ModoImpressao")
                  _FontStyle = Converte.CToInt(dr.Item("FontStyle"), 0)
                  _GraphicsUnit = Converte.CToInt(dr.Item("GraphicsUnit"), 3)
                  dr = Nothing
               End If
               dt2.Dispose()
            End If
            dr = Nothing
            NomeLocal = NomeLocal.Trim()
            Impressora = Impressora.Trim
            Fonte = Fonte.Trim
            ' RetornaNumeroRelatorio edits and saves row 0 of dt1, so it must run before dt1 is
            ' disposed.
            If retorno AndAlso NumeroRelatorio = 0 Then
               If iOrigem = kRelatCupom OrElse iOrigem = kRelatPedido OrElse iOrigem = kRelatPedidoDeliv OrElse iOrigem = kRelatFichaCaixa Then
                  NumeroRelatorio = RetornaNumeroRelatorio(cn, dt1, iOrigem, iOrigem)
               End If
            End If
            dt1.Dispose()
         Catch ex As Exception
            MessageBox.Show(ex.Message, "Relatorios.SelecionaImpressora")
         Finally
            cn.Close()
         End Try
      End If
      If retorno Then
         Fonte = Fonte.Trim
         If Fonte.Length = 0 Then
            Fonte = "Courier New"
         End If
         ' The values are clamped: the font size is at least 8 points, the cancel time at least 3
         ' minutes, and an empty font becomes Courier New.
         If TamanhoFonte < 8 Then
            TamanhoFonte = 8
         End If
         If TempoCancelarPedido < 3 Then
            TempoCancelarPedido = 3
         End If
         Dim existe As Boolean = False
         Impressora = Impressora.Trim
         If Impressora.Length > 0 Then
            For Each impres As String In PrinterSettings.InstalledPrinters
               If impres.ToLower.Equals(Impressora.ToLower) Then
                  existe = True
                  Exit For
               End If
            Next
         End If
         ' A printer name that is not installed on this machine, compared case-insensitively, is
         ' replaced by the default printer's name.
         If Not existe Then
            Dim Tmp_pg As New PageSettings
            If Tmp_pg.PrinterSettings.IsDefaultPrinter Then
               Impressora = Tmp_pg.PrinterSettings.PrinterName
            End If
         End If
      End If
      Return retorno
   End Function

   Public Function RetornaNumeroRelatorio(ByRef oCn As OleDbConnection,
                                          ByRef dt As DataTable,
                                          ByVal Opcao As Integer,
                                          ByVal Origem As Integer) As Integer
      ' Returns the next number of a place's counter and saves it. Row 0 of dt is the Locais row
      ' from SelecionaImpressora and holds the counters (NumeroCupom, NumeroPedido, NumeroFicha)
      ' and each counter's last reset date (NumeracaoZerada1 to 3). Origins without a counter
      ' start from 0 and so always return 1.
      Dim NumRelat As Integer
      Dim UltimoUso As Date
      Dim sSql As String
      Dim dr As OleDbDataReader
      Dim HoraFechamentoCaixa As Date
      Dim Zerar As Boolean
      Dim myCmd As OleDbCommand
      'Alterações para isolar o proprio registro do Id_Local
      Dim Localimpressora As Integer
      Dim dt1 As DataTable
      Dim myAdp As OleDbDataAdapter
      Dim ErroTemp As Exception


      NumRelat = 0
      UltimoUso = Now
      '
      Localimpressora = 1
      ' Only the first row is used. Its Id_Local is the key of the UPDATE below.
      Dim drRow As DataRow = dt.Rows(0)
      Localimpressora = Converte.CToInt(drRow.Item("Id_Local"), 0)
      '
      Dim dataLocal As Date
      '
      dataLocal = Now
      If Origem = kRelatCupom Then   'Origem veio de impressão de relatório de Cupom Fiscal
         NumRelat = Converte.CToInt(drRow("NumeroCupom"), 0)
         UltimoUso = Converte.CToDate(drRow("NumeracaoZerada1"), dataLocal)
      ElseIf Origem = kRelatPedido Then  'Origem veio de impressão de relatório de Pedido de Produtos
         NumRelat = Converte.CToInt(drRow("NumeroPedido"), 0)
         UltimoUso = Converte.CToDate(drRow("NumeracaoZerada2"), dataLocal)
      ElseIf Origem = kRelatFichaCaixa Then  'Origem veio de impressão de relatório de Ficha de Caixa
         NumRelat = Converte.CToInt(drRow("NumeroFicha"), 0)
         UltimoUso = Converte.CToDate(drRow("NumeracaoZerada3"), dataLocal)
      End If

      ' Only the day of the month is compared, so the 5th of two different months counts as the
      ' same day.
      If (dataLocal.Day <> UltimoUso.Day) Then
         sSql = "SELECT HoraFechamentoCaixa FROM Parametros WHERE Id = @Id"
         dr = Oper_Dados.GetDataReader(oCn, sSql, "@Id", 1)
         HoraFechamentoCaixa = New Date(863990000000)
         If dr.Read AndAlso Not Information.IsDBNull(dr.Item("HoraFechamentoCaixa")) Then
            HoraFechamentoCaixa = dr.Item("HoraFechamentoCaixa")
         End If
         dr.Close()
         '
         If (dataLocal.TimeOfDay > HoraFechamentoCaixa.TimeOfDay) Then
            If Origem = kRelatCupom Then
               UltimoUso = dataLocal
               drRow("NumeracaoZerada1") = Oper_Diversas.DataStr(dataLocal, True, False, False)
            ElseIf Origem = kRelatPedido Then
               Zerar = drRow("NaoZerarPedido")
               If Zerar = False Then
                  NumRelat = 0
                  UltimoUso = dataLocal
                  drRow("NumeracaoZerada2") = Oper_Diversas.DataStr(dataLocal, True, False, False)
               End If
            ElseIf Origem = kRelatFichaCaixa Then
               NumRelat = 0
               UltimoUso = dataLocal
               drRow("NumeracaoZerada3") = Oper_Diversas.DataStr(dataLocal, True, False, False)
            End If
         End If

      End If

      ' Opcao receives SelecionaImpressora's iOrigem. The values 2 and 5 wrap after 99999 and
      ' any other after 9999; after a wrap the next number is 1.
      If Opcao = kRelatPedido OrElse Opcao = kRelatFichaCaixa Then
         If (NumRelat >= 99999) Then
            NumRelat = 0
            UltimoUso = dataLocal
         End If
      Else
         If (NumRelat >= 9999) Then
            NumRelat = 0
            UltimoUso = dataLocal
         End If
      End If

      ' A stored 41 returns 42, and a stored 9999 cupom number returns 1.
      NumRelat = NumRelat + 1
      If Origem = kRelatCupom Then
         drRow("NumeroCupom") = NumRelat
      ElseIf Origem = kRelatPedido Then
         drRow("NumeroPedido") = NumRelat
      ElseIf Origem = kRelatFichaCaixa Then
         drRow("NumeroFicha") = NumRelat
      End If
      ' DataUltRelatorio is stamped on every draw, whatever the origin.
      drRow("DataUltRelatorio") = Oper_Diversas.DataStr(dataLocal, True, False, False)
      drRow = Nothing

      Try
         myCmd = oCn.CreateCommand
         myCmd.CommandType = CommandType.Text
         sSql = "UPDATE Locais " &
                "SET NumeroCupom = @NumeroCupom, " &
                "NumeroPedido = @NumeroPedido, " &
                "NumeroFicha = @NumeroFicha, " &
                "NumeracaoZerada1 = @NumeracaoZerada1, " &
                "NumeracaoZerada2 = @NumeracaoZerada2, " &
                "NumeracaoZerada3 = @NumeracaoZerada3, " &
                "DataUltRelatorio = @DataUltRelatorio " &
                "WHERE Id_Local = @Id_Local"
         myCmd.CommandText = sSql
         Oper_Dados.CriarParametro(myCmd, "NumeroCupom", DbType.Int32, 4, Nothing, Nothing)
         Oper_Dados.CriarParametro(myCmd, "NumeroPedido", DbType.Int32, 4, Nothing, Nothing)
         Oper_Dados.CriarParametro(myCmd, "NumeroFicha", DbType.Int32, 4, Nothing, Nothing)
         Oper_Dados.CriarParametro(myCmd, "NumeracaoZerada1", DbType.DateTime, 8, Nothing, Nothing)
         Oper_Dados.CriarParametro(myCmd, "NumeracaoZerada2", DbType.DateTime, 8, Nothing, Nothing)
         Oper_Dados.CriarParametro(myCmd, "NumeracaoZerada3", DbType.DateTime, 8, Nothing, Nothing)
         Oper_Dados.CriarParametro(myCmd, "DataUltRelatorio", DbType.DateTime, 8, Nothing, Nothing)
         Oper_Dados.CriarParametro(myCmd, "Id_Local", DbType.Int32, 4, Localimpressora, Nothing)

         dt1 = New DataTable
         ' Only the modified row is sent through the adapter's UpdateCommand. AcceptChanges then
         ' marks dt as saved. If saving fails, the error is shown but the new number is still
         ' returned.
         dt1 = dt.GetChanges(DataRowState.Modified)
         myAdp = New OleDbDataAdapter
         myAdp.UpdateCommand = myCmd
         myAdp.Update(dt1)
         '
         dt1.Dispose()
         dt.AcceptChanges()
      Catch ErroTemp
         MessageBox.Show(ErroTemp.Message, "Número Relatório")
      End Try
      '
      Return NumRelat
   End Function

   ''' <summary>
   ''' Every line ends with Environment.NewLine. The documents here are built entirely by these
   ''' appends.
   ''' </summary>
   Private Sub MontaTexto(ByRef Texto As String, ByVal NewTexto As String)
      Texto &= NewTexto & Environment.NewLine
   End Sub

   Private Sub SaltaLinha(ByRef Texto As String,
                          Optional ByVal QuantLinhas As Integer = 1)
      ' Each skipped line is _CaracterSaltoLinha followed by a line break, so nothing is added
      ' when QuantLinhas is 0.
      Dim linhas As Integer
      For linhas = 1 To QuantLinhas
         Texto &= _CaracterSaltoLinha & Environment.NewLine
      Next
   End Sub

   ''' <summary>
   ''' Utilizado para montar o corpo de texto com a opção GraphicUnit
   ''' </summary>
   ''' <param name="Linha"></param>
   ''' <param name="NewTexto"></param>
   Private Sub MontaTexto(ByRef Linha As StringBuilder, ByVal NewTexto As String)
      Linha.Append(NewTexto & Environment.NewLine)
   End Sub

   ''' <summary>
   ''' This is the StringBuilder counterpart of SaltaLinha, with the same skipped-line character.
   ''' </summary>
   Private Sub SaltaLinha(ByRef Linha As StringBuilder,
                          Optional ByVal QuantLinhas As Integer = 1)
      Dim linhas As Integer
      For linhas = 1 To QuantLinhas
         Linha.Append(_CaracterSaltoLinha & Environment.NewLine)
      Next
   End Sub


   ''' <summary>
   ''' Formats the value with grouping and two decimals, then pads it left to Tamanho. Longer
   ''' results are not cut: 12345.5 with 6 gives "12,345.50", 9 characters (separators follow the
   ''' culture). A null becomes 0.00. A value that cannot be converted returns "0.00" without
   ''' padding.
   ''' </summary>
   Private Function FormatoMoney(ByVal Valor As Object,
                                 ByVal Tamanho As Integer) As String
      Dim str As String
      Try
         If Valor Is Nothing OrElse Information.IsDBNull(Valor) Then Valor = 0
         str = CDec(Valor).ToString("###,###,##0.00").Trim()
         str = str.PadLeft(Tamanho, " "c)
      Catch ex As Exception
         str = "0.00"
      End Try
      Return str
   End Function

   ''' <summary>
   ''' Pads the value's own text left to Tamanho, with no rounding and no cut. A null prints "0"
   ''' padded. An error returns an unpadded "0".
   ''' </summary>
   Private Function FormatoNum(ByVal Valor As Object,
                               ByVal Tamanho As Integer) As String
      Dim str As String = "0"
      Try
         If Valor Is Nothing OrElse Information.IsDBNull(Valor) Then Valor = 0
         str = Valor.ToString().Trim()
         str = str.PadLeft(Tamanho, " "c)
      Catch ex As Exception
         str = "0"
      End Try
      Return str
   End Function

   ''' <summary>
   ''' Trims, cuts and pads right, so the result is exactly Tamanho characters: "Suco" with 6 gives
   ''' "Suco  ". A null gives spaces only. An error returns an empty string.
   ''' </summary>
   Private Function FormatoStr(ByVal Texto As Object,
                               ByVal Tamanho As Integer) As String
      Dim myText As String
      Try
         If Texto Is Nothing OrElse Information.IsDBNull(Texto) Then Texto = String.Empty
         myText = Texto.ToString.Trim
         If myText.Length > Tamanho Then
            myText = myText.Substring(0, Tamanho)
         End If
         myText = myText.PadRight(Tamanho, " "c)
      Catch ex As Exception
         myText = String.Empty
      End Try
      Return myText
   End Function

   ''' <summary>
   ''' Pads with leading zeros and never cuts: 37 with 4 gives "0037", and 12345 stays "12345". On
   ''' error it returns Tamanho zeros.
   ''' </summary>
   Private Function FormatoEsqZero(ByVal Valor As Object, ByVal Tamanho As Integer) As String
      Dim str As String
      Try
         If Valor Is Nothing OrElse Information.IsDBNull(Valor) Then Valor = 0
         str = Valor.ToString().Trim()
         str = str.PadLeft(Tamanho, "0"c)
      Catch ex As Exception
         str = New String("0"c, Tamanho)
      End Try
      Return str

   End Function

   ''' <summary>
   ''' Pads on the left only, by half the spare width rounded to even: 25 characters in 40 get 15 /
   ''' 2 = 7.5, stored as 8 spaces. Text longer than Tamanho gives a negative count, so New String
   ''' throws and the catch returns an empty string.
   ''' </summary>
   Private Function CentraStr(ByVal Texto As Object,
                              Optional ByVal Tamanho As Integer = 40) As String
      Dim myText As String
      Try
         If Texto Is Nothing OrElse Information.IsDBNull(Texto) Then Texto = String.Empty
         myText = Texto.ToString.Trim
         Dim tamCentro As Integer
         tamCentro = myText.Length
         tamCentro = (Tamanho - tamCentro) / 2
         myText = New String(" "c, tamCentro) & myText
      Catch ex As Exception
         myText = String.Empty
      End Try
      Return myText
   End Function

   Private Function Espaco(ByVal n As Integer) As String
      ' Returns n spaces, used between columns of the cadastro lists.
      Return New String(" "c, n)
   End Function

   Private Function RetiraLinha(ByRef Texto As String,
                                Optional ByVal Tamanho As Integer = 40) As String
      'RetiraLinha(Texto, Tamanho)
      '(i)  retorna a primeira linha do Texto com no máximo "Tamanho" caracteres, quebrando em palavra inteira
      '(ii) a variável Texto perde a linha retornada
      Dim Resultado As String = String.Empty
      Dim TextoTotal As Integer
      Dim Contador As Integer

      ' If a line break falls within Tamanho characters, the text is split there. Otherwise the
      ' split is at the last space at or before Tamanho. On any error Texto is emptied, which ends
      ' the callers' loops.
      Try
         TextoTotal = Texto.IndexOf(Environment.NewLine)
         If (TextoTotal > -1 AndAlso TextoTotal <= Tamanho) Then
            Resultado = Texto.Substring(0, TextoTotal).Trim()
            ' The + 2 skips the two characters of the line break.
            Texto = Texto.Substring(TextoTotal + 2).Trim()

         Else
            TextoTotal = Tamanho
            If TextoTotal > Texto.Length Then
               TextoTotal = Texto.Length
            End If
            ' The appended space makes index TextoTotal valid when the whole text fits. "abc" with
            ' 40 searches from index 3, finds that space, returns "abc" and leaves Texto empty.
            Texto = Texto & Space(1)
            ' The search goes back from Tamanho to index 1. "abc def ghi" with 6 finds the space
            ' at index 3, returns "abc" and leaves "def ghi".
            For Contador = TextoTotal To 1 Step -1
               If Texto(Contador) = " " Then
                  TextoTotal = Contador
                  Exit For
               End If
            Next
            Resultado = Texto.Substring(0, TextoTotal).Trim()
            Texto = Texto.Substring(TextoTotal + 1).Trim()
         End If
      Catch ex As Exception
         Texto = String.Empty
      End Try
      Return Resultado
   End Function

   Public Sub AcionarGavetaDinheiro(ByVal cn As OleDbConnection,
                                    Optional ByVal Impressora As String = "AcionarGaveta")
      ' Sends the command text stored for this terminal at place 1 in LocalTerminal as a print job
      ' to the printer named Impressora. This happens only when AcionarGaveta is on and that
      ' printer is installed. An empty command is sent as a single space. Errors are shown.
      Dim AcionaGaveta As Boolean = False
      Dim ComandoGaveta As String = Space(1)
      Dim dr As OleDbDataReader
      Dim sSql As String
      Dim Banana As Boolean
      Dim ItensInstalados As String

      Try
         ' Place 1 is fixed here, whatever place printed last.
         sSql = "SELECT AcionarGaveta, ComandoGaveta FROM LocalTerminal WHERE Id_Terminal = @Id_Terminal AND Id_Local = @Id_Local"
         dr = Oper_Dados.GetDataReader(cn, sSql, "@Id_Terminal", m_Inicial.gidComputador,
                                                 "@Id_Local", 1)
         If dr.Read Then
            AcionaGaveta = dr.Item("AcionarGaveta")
            ComandoGaveta = dr.Item("ComandoGaveta").ToString() & String.Empty
         End If
         dr.Close()

         If AcionaGaveta Then
            Banana = False
            ' The name is lowercased for the comparison and is passed to the print call in
            ' lowercase.
            Impressora = Impressora.ToLower
            For Each ItensInstalados In PrinterSettings.InstalledPrinters
               If ItensInstalados.ToLower.Equals(Impressora) Then
                  Banana = True
                  Exit For
               End If
            Next
            If Banana Then
               ComandoGaveta = ComandoGaveta.Trim
               If ComandoGaveta.Equals(String.Empty) Then
                  ComandoGaveta = Space(1)
               End If
               If m_Inicial.gbPrintModovb6 Then
                  PrintVB6.Imprime(ComandoGaveta, Impressora, "Courier New", 8, 0, 0, 0, True, -4)
               Else
                  Imprime.PrintDocumento(ComandoGaveta, Impressora, "Courier New", 8, "", 0, 0, 0, 0, 0, False, 0, 3)
               End If
            End If
         End If
      Catch ex As Exception
         MessageBox.Show(ex.Message, "Relatorios.AcionarGavetaDinheiro")
      End Try
   End Sub

End Class
