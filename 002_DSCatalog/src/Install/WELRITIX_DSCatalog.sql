-- Schema of the catalogue's local database. The build makes the shipped, empty
-- WELRITIX_DSCatalog.db from this script; SINC.Down fills the catalogue from the cloud.
-- Texts that a query returns by language have one column per language (_pt_BR, _en_US, _es_ES).
CREATE TABLE Linha (Id INTEGER PRIMARY KEY, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT);
CREATE TABLE Montadora (Id INTEGER PRIMARY KEY, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT);
CREATE TABLE Modelo (Id INTEGER PRIMARY KEY, IdMontadora INTEGER, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT);
CREATE TABLE Motor (Id INTEGER PRIMARY KEY, IdModelo INTEGER, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT);
CREATE TABLE Produto (CodigoDS TEXT PRIMARY KEY, IdLinha INTEGER, Lancamento BOOLEAN, DataLancamento DATETIME, Imagem BLOB, Imagem1 BLOB, Imagem2 BLOB, Imagem3 BLOB, Imagem4 BLOB, Alterado TEXT, Deletado BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Aplicacao (Id INTEGER PRIMARY KEY, CodigoDS TEXT, IdMontadora INTEGER, IdModelo INTEGER, IdMotor INTEGER, AnoInicial INTEGER, AnoFinal INTEGER, Combustivel_pt_BR TEXT, Combustivel_en_US TEXT, Combustivel_es_ES TEXT, Observacao_pt_BR TEXT, Observacao_en_US TEXT, Observacao_es_ES TEXT, Alterado TEXT);
CREATE TABLE Similar (Id INTEGER PRIMARY KEY, CodigoDS TEXT, Marca TEXT, Similar TEXT, Alterado TEXT);
CREATE TABLE Caracteristica (Id INTEGER PRIMARY KEY, CodigoDS TEXT, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Valor TEXT, Alterado TEXT);
CREATE TABLE Imagem (Id INTEGER PRIMARY KEY, Tipo TEXT, Idioma TEXT, Imagem BLOB, Alterado TEXT);
CREATE TABLE DadosExtras (Chave TEXT PRIMARY KEY, Valor TEXT, Alterado TEXT);
CREATE TABLE SMTP (Id INTEGER PRIMARY KEY, Servidor TEXT, Porta TEXT, Usuario TEXT, Senha TEXT, Copia1 TEXT, Copia2 TEXT, Alterado TEXT);
CREATE TABLE Departamento (Id INTEGER PRIMARY KEY, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Email TEXT, Alterado TEXT);
CREATE TABLE Pais (Id TEXT PRIMARY KEY, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT);
CREATE TABLE Estado (Id INTEGER PRIMARY KEY, IdPais TEXT, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT);
CREATE TABLE Ramo (Id INT PRIMARY KEY, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT);
-- Local only: this installation's company (Id 0 until the cloud registers it), the start and
-- product clicks, both to be sent up, and control values (last copy, last check, database version).
CREATE TABLE Empresa (Id INTEGER NOT NULL DEFAULT 0, Pais TEXT, Estado INTEGER, Cidade TEXT, Ramo INT, Empresa TEXT, Usuario TEXT, Email TEXT, Telefone TEXT, Fax TEXT, Enviado BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Clique (Id INTEGER PRIMARY KEY, CodigoDS TEXT, Data DATETIME, Enviado BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Controle (Chave TEXT PRIMARY KEY, Valor TEXT, Data DATETIME);
