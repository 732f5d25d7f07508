-- Pedidos.MDB: the orders the kitchen monitor (PedidosMonitor.exe) reads; written by PedidoMonitor.vb.
-- A SQLite file off Windows, read through the Jet stand-in (stubs/Jet); types as in schema.sql.
CREATE TABLE Pedidos (
  Id INTEGER PRIMARY KEY AUTOINCREMENT,
  Id_Local INT DEFAULT 0,
  Descr_Local TEXT(30) COLLATE NOCASE,
  Data DATETIME,
  Numero INT DEFAULT 0,
  Id_Conta INT DEFAULT 0,
  Conta TEXT(30) COLLATE NOCASE,
  Garçom TEXT(40) COLLATE NOCASE,
  Id_Produto INT DEFAULT 0,
  produto TEXT(25) COLLATE NOCASE,
  Quantidade TEXT(15) COLLATE NOCASE,   -- the program writes the formatted quantity
  PreçoUnitario CURRENCY DEFAULT 0,
  ObsPedido TEXT(255) COLLATE NOCASE,
  Unidade TEXT(6) COLLATE NOCASE,
  Controle TEXT(1) COLLATE NOCASE,
  Cancelado BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0
);
