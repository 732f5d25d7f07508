-- Receitas.MDB: the recipes of the products for the kitchen monitor; refilled by frmReceitas.vb.
-- A SQLite file off Windows, read through the Jet stand-in (stubs/Jet); types as in schema.sql.
CREATE TABLE Receitas (
  Id_Produto INT NOT NULL PRIMARY KEY,
  Produto TEXT(25) COLLATE NOCASE,
  Receita LONGTEXT COLLATE NOCASE
);
