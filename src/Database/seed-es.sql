-- Seed rows of db_matrizcmd-es.mdb (Spanish), after schema.sql: the rows of seed-pt.sql with the texts the
-- user sees in Spanish. Yes/No values are -1/0 as in Jet.

-- Settings (row 1; the code reads every column of it).
INSERT INTO Parametros (Id, VersaoBanco, NomeBanco, AceitarLoginWindows, HoraFechamentoCaixa,
  QuantDiasManterCmd, QuantDiasManterFatur, QuantDiasManterLancEntrada, ApresNoRelCredCC, ModeloCupom,
  TxServicoSobreConta, TaxaServico, OcultarDigCodGarcom, TempoRefrescarContas, TempoQuadroMesasAberto,
  TempoFormComandaAberto, TempoAlertaContaSemMov, TempoMaxCancPedido, TempoEnviarPedido, SimboloMonetario,
  UsarTecladoVirtual, EditarTaxaServico, ListarProdGrupalizado, ShowMultiplasComandas, ContaAnalitica,
  NomeEmpresaNoCupom, NomeGarcomNoCupom, EncerrarCtaSemCupom, RecCredCcEmCaixa, ImpedirLancSemEstoque,
  AlterarTxServTransf, ApresQuadroContasOA, ApresResumoReceb, UsarCodBarraProd, SaltarFocoQuantidade,
  AtualizarSaldoCC, CtrleExclRegistrosOld, BackupAgendado, MensagemCupom, MascaraQuantidade, LimiteTrocoNegativo,
  AgendaBackup, HoraIniBackup, HoraFimBackup, PastaBackup, DataUltBackup, OpcaoB2, OpcaoB7, ConfigTelaSenToque,
  ExigirSenhaExcluirProd, DesativarCtaNoEncerramento, CorQuadroCta, LarguraImagemCta, AlturaImagemCta,
  ImgCtaFechada, ImgCtaAberta, ImgCtaOperacao, ImgCtaImpressa, ImgCtaImpressa2, ImgCtaAlerta, ImgCtaFechar,
  LiberarWidthForm, PrintModoVB6, CtrMigracaoVersao, LimiteDesativarCtas, ShowMsgPedidoNaoEnviado,
  AlterarNomeCtaDesativada, NomeCtaDesativada, Idioma, ExigirSenhaAlterarProd, AcumularPedidos, ModeloPedido,
  TempoRefrescarComanda)
VALUES (1, 34, 'DB_Comanda.MDB', 0, '06:00:00',
  180, 365, 365, 0, 0,
  0, 10, 0, 20, 20,
  20, 15, 10, 0, '$',
  0, 0, 0, 0, 0,
  -1, -1, 0, 0, 0,
  0, 0, -1, 0, 0,
  0, 0, 0, '¡Gracias por su preferencia!', '##0.000', 0,
  '00000000', '12:00:00', '23:00:00', 'C:\Backup', '2000-01-01 00:00:00', 0, 0, '',
  -1, 0, '192;255;255', 48, 48,
  'fechada.ico', 'aberta.ico', 'operacao.ico', 'impressa.ico', 'impressa2.ico', 'alerta.ico', 'imprimir.ico',
  0, 0, 0, 50, -1,
  0, 'cuenta ###', 'es', -1, -1, 0,
  0);

INSERT INTO Contribuinte (Id, Nome, Fantasia, CNPJ, CPF, I_Est, I_Mun, Endereco, Numero, Complemento, Bairro,
  Municipio, UF, CEP, Telefone, Celular, Email, cod_mun)
VALUES (1, 'Nombre de la Empresa', 'Nombre Comercial', '', '', '', '', '', '', '', '', '', '', '', '', '', '', 0);

-- Roles: level 0 is the administrator (all permissions); role 1 is the main administrator's.
INSERT INTO Papeis (Id_Papel, Papel, Nivel) VALUES (1, 'Administrador', 0);
INSERT INTO Papeis (Id_Papel, Papel, Nivel) VALUES (2, 'Gerente', 1);
INSERT INTO Papeis (Id_Papel, Papel, Nivel) VALUES (3, 'Cajero', 2);
INSERT INTO Papeis (Id_Papel, Papel, Nivel) VALUES (4, 'Camarero', 3);

-- Users: 1 = admin (password admin), 2 = the Windows user, filled in by DadosConexao.ImplantaLoginUsuarioWindows
-- on the first start. Senha and Controle were made with the program's own classes, run once under mono:
--   New Encryptação().Encrypta("admin", login) and GeraControle.GetControle(login, "admin", 1, 25)
-- for login "admin" and "windows" (src/Encryptação.vb, src/GeraControle.vb); remake them if those change.
INSERT INTO Usuarios (Id_Usuario, Usuario, Login, Senha, Controle, Id_Papel, ToolBar, StatusBar, Id_Garcom)
VALUES (1, 'Administrador', 'admin', 'DAL/5PM=', 'D26EDB1234051F9802A65AA0F', 1, -1, -1, 0);
INSERT INTO Usuarios (Id_Usuario, Usuario, Login, Senha, Controle, Id_Papel, ToolBar, StatusBar, Id_Garcom)
VALUES (2, 'Usuario Windows', 'windows', 'KcmsNRY=', '5B86D5B32C4A350E16796B1F2', 1, -1, -1, 0);

INSERT INTO Computadores (Id, Descricao) VALUES (1, 'Computadora 1');

-- Waiter 0 stands for "no waiter" (items entered at the cash desk); the lists show Id_Garcom > 0.
INSERT INTO Garcons (Id_Garcom, Nome, Id_Papel, Sexo, Matricula, CI, CPF, Telefone, Foto, Senha, Id_Device, Desativado)
VALUES (0, 'SIN CAMARERO', 0, '', '', '', '', '', '', '', '', 0);

-- Units: 0 is the one of products without a unit.
INSERT INTO Unidade_Medidas (Id_Un, Unidade, Descricao) VALUES (0, 'UN', 'Unidad');
INSERT INTO Unidade_Medidas (Id_Un, Unidade, Descricao) VALUES (1, 'KG', 'Kilogramo');
INSERT INTO Unidade_Medidas (Id_Un, Unidade, Descricao) VALUES (2, 'G', 'Gramo');
INSERT INTO Unidade_Medidas (Id_Un, Unidade, Descricao) VALUES (3, 'L', 'Litro');
INSERT INTO Unidade_Medidas (Id_Un, Unidade, Descricao) VALUES (4, 'ML', 'Mililitro');
INSERT INTO Unidade_Medidas (Id_Un, Unidade, Descricao) VALUES (5, 'PORC', 'Porción');

-- Printing stations. The code finds CAIXA, FICHA and RELATORIOS by these names in every language; 1 is the
-- station used when no other is found. Printing is off until a printer is set up.
INSERT INTO Locais (Id_Local, Nome, EnviarRelatorio, SaltoFinalRelatorio, TempoCancelarPedido, OndeEnviarPedido,
  Impressora, Fonte, TamanhoFonte, NumeroCupom, NumeroPedido, NumeroFicha, Id_ReplicarPedido, NaoZerarPedido)
VALUES (1, 'COCINA', 0, 7, 5, 0, '', 'Courier New', 8, 0, 0, 0, 0, 0),
       (2, 'CAIXA', 0, 7, 5, 0, '', 'Courier New', 8, 0, 0, 0, 0, 0),
       (3, 'FICHA', 0, 7, 5, 0, '', 'Courier New', 8, 0, 0, 0, 0, 0),
       (4, 'RELATORIOS', 0, 7, 5, 0, '', 'Courier New', 8, 0, 0, 0, 0, 0);

-- Printer settings of each station on computer 1 (the form's defaults for a new station).
INSERT INTO LocalTerminal (Id_Terminal, Id_Local, Impressora, Fonte, TamanhoFonte, AcionarGaveta, ComandoGaveta,
  CaracterSaltoLinha, NomePapel, LarguraPapel, AlturaPapel, PapelTop, PapelLeft, PapelBottom, ModoImpressao,
  FontStyle, GraphicsUnit)
SELECT 1, Id_Local, '', 'Courier New', 8, 0, '', ' ', 'CUSTOM PAPER SIZE', 314, 9487, 0, 0, 0, 0, 1, 3 FROM Locais;

-- Ways of payment (Id n is column Valor<nn> of Faturamento and SaldoCaixa). The first five get their own boxes
-- when an account is closed; a discount among boxes 2-5 also gets the rate box.
INSERT INTO ItensCaixa (Id, Nome, Ordem, Desativado, SomarNoCaixa, RetiradaParcial, Retificador, ValeTroco,
  ContaCorrente, ExtraConta, Cod_Cliente, Desconto)
VALUES (1, 'Efectivo', 1, 0, -1, -1, 0, 0, 0, 0, '', 0),
       (2, 'Tarjeta de crédito', 2, 0, -1, 0, 0, 0, 0, 0, '', 0),
       (3, 'Tarjeta de débito', 3, 0, -1, 0, 0, 0, 0, 0, '', 0),
       (4, 'Cheque', 4, 0, -1, -1, 0, 0, 0, 0, '', 0),
       (5, 'Descuento', 5, 0, 0, 0, 0, 0, 0, 0, '', -1),
       (6, 'Cuenta corriente', 6, 0, 0, 0, 0, 0, -1, 0, '', 0);

-- Cash balance: row 1 is the current balance, 2-32 the previous closings, 41-72 the movements.
WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 72)
INSERT INTO SaldoCaixa (Id) SELECT i FROM n WHERE i <= 32 OR i >= 41;

-- Activities that a role may be allowed (frmPermissaoAtividade lists them; Permissao.vb checks them).
INSERT INTO Permissao_Texto (Id_Permissao, Descricao, Desativado) VALUES
  (1001, 'Modificar ítem antes de la emisión del cupón', 0),
  (1002, 'Modificar ítem después de la emisión del cupón', 0),
  (1003, 'Eliminar ítem antes de la emisión del cupón', 0),
  (1004, 'Eliminar ítem después de la emisión del cupón', 0),
  (1010, 'Transferir una cuenta a otra cuenta', 0),
  (1015, 'Transferir ítem de una cuenta a otra cuenta', 0),
  (1020, 'Imprimir cupón', 0),
  (1025, 'Cerrar cuenta', 0),
  (1030, 'Cerrar cuenta sin la emisión del cupón', 0),
  (1111, 'Añadir al registro de cuentas', 0),
  (1112, 'Modificar el registro de cuentas', 0),
  (1113, 'Eliminar del registro de cuentas', 0),
  (1114, 'Imprimir informe del registro de cuentas', 0),
  (1121, 'Añadir al registro de productos', 0),
  (1122, 'Modificar el registro de productos', 0),
  (1123, 'Eliminar del registro de productos', 0),
  (1124, 'Imprimir informe del registro de productos', 0),
  (1131, 'Añadir al registro de camareros', 0),
  (1132, 'Modificar el registro de camareros', 0),
  (1133, 'Eliminar del registro de camareros', 0),
  (1134, 'Imprimir informe del registro de camareros', 0),
  (1141, 'Añadir al registro de grupos', 0),
  (1142, 'Modificar el registro de grupos', 0),
  (1143, 'Eliminar del registro de grupos', 0),
  (1151, 'Añadir al registro de locales', 0),
  (1152, 'Modificar el registro de locales', 0),
  (1153, 'Eliminar del registro de locales', 0),
  (1161, 'Añadir al registro de observaciones', 0),
  (1162, 'Modificar el registro de observaciones', 0),
  (1163, 'Eliminar del registro de observaciones', 0),
  (1171, 'Añadir al registro de clientes', 0),
  (1172, 'Modificar el registro de clientes', 0),
  (1173, 'Eliminar del registro de clientes', 0),
  (1174, 'Imprimir informe del registro de clientes', 0),
  (1181, 'Añadir al registro de dispositivos', 0),
  (1182, 'Modificar el registro de dispositivos', 0),
  (1183, 'Eliminar del registro de dispositivos', 0);

-- Clients are numbered above 200000 (LIMITE_ID_CLIENTE); lower numbers are table accounts.
INSERT INTO sqlite_sequence (name, seq) VALUES ('Clientes', 200000);
