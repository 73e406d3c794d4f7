-- Stand-in for the vendor's cloud database, which cannot be had: its schema and seed data. The
-- build makes a SQLite file from this script; the CloudDatabase setting in the program's config
-- file names it. The catalogue tables match the local database's, so SINC.Down copies them row by
-- row; the rest hold deleted codes, app versions, database update scripts and what clients send up.
-- Every picture is the same blank placeholder PNG.
CREATE TABLE Linha (Id INTEGER PRIMARY KEY, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Montadora (Id INTEGER PRIMARY KEY, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Modelo (Id INTEGER PRIMARY KEY, IdMontadora INTEGER, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Motor (Id INTEGER PRIMARY KEY, IdModelo INTEGER, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Produto (CodigoDS TEXT PRIMARY KEY, IdLinha INTEGER, Lancamento BOOLEAN, DataLancamento DATETIME, Imagem BLOB, Imagem1 BLOB, Imagem2 BLOB, Imagem3 BLOB, Imagem4 BLOB, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Aplicacao (Id INTEGER PRIMARY KEY, CodigoDS TEXT, IdMontadora INTEGER, IdModelo INTEGER, IdMotor INTEGER, AnoInicial INTEGER, AnoFinal INTEGER, Combustivel_pt_BR TEXT, Combustivel_en_US TEXT, Combustivel_es_ES TEXT, Observacao_pt_BR TEXT, Observacao_en_US TEXT, Observacao_es_ES TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Similar (Id INTEGER PRIMARY KEY, CodigoDS TEXT, Marca TEXT, Similar TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Caracteristica (Id INTEGER PRIMARY KEY, CodigoDS TEXT, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Valor TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Imagem (Id INTEGER PRIMARY KEY, Tipo TEXT, Idioma TEXT, Imagem BLOB, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE DadosExtras (Chave TEXT PRIMARY KEY, Valor TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE SMTP (Id INTEGER PRIMARY KEY, Servidor TEXT, Porta TEXT, Usuario TEXT, Senha TEXT, Copia1 TEXT, Copia2 TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Departamento (Id INTEGER PRIMARY KEY, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Email TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Pais (Id TEXT PRIMARY KEY, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Estado (Id INTEGER PRIMARY KEY, IdPais TEXT, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Ramo (Id INT PRIMARY KEY, Nome_pt_BR TEXT, Nome_en_US TEXT, Nome_es_ES TEXT, Alterado TEXT NOT NULL DEFAULT (datetime('now')));
CREATE TABLE Deletado (CodigoDS TEXT PRIMARY KEY);
CREATE TABLE AppVersao (Id INTEGER PRIMARY KEY, Versao TEXT, VersaoNum INTEGER, UpdateMode INT, Link TEXT, MSG_pt_BR TEXT, MSG_en_US TEXT, MSG_es_ES TEXT, HashMD5 TEXT, NAM TEXT, PWD BOOLEAN, SRV TEXT, PAST TEXT);
CREATE TABLE ScriptDB (Id INTEGER PRIMARY KEY, Versao INTEGER, Script TEXT);
CREATE TABLE Empresa (Id INTEGER PRIMARY KEY AUTOINCREMENT, Pais TEXT, Estado INTEGER, Cidade TEXT, Ramo INT, Empresa TEXT, Usuario TEXT, Email TEXT, Telefone TEXT, Fax TEXT, Cadastro DATETIME DEFAULT (datetime('now')));
CREATE TABLE Clique (Id INTEGER PRIMARY KEY, IdEmpresa INTEGER, CodigoDS TEXT, Data DATETIME);
CREATE TABLE VersaoInstalada (Id INTEGER PRIMARY KEY, IdEmpresa INTEGER, Versao TEXT, Data DATETIME DEFAULT (datetime('now')));

CREATE TEMP TABLE Png (B BLOB);
INSERT INTO Png VALUES (X'89504e470d0a1a0a0000000d49484452000000a0000000780802000000fac06e38000000c74944415478daedd1010d000000c220fb97d61e8e4738a9ae8b0580055880055880055880010bb0000bb0000bb000031660011660011660011660c0022cc0022cc0022cc080055880055880055880010bb0000bb0000bb0000b3060011660011660011660c0022cc0022cc0022cc0800558800558800558800518b0000bb0000bb0000b306001166001166001166001062cc0022cc0022cc0020c58800558800558800518b0000bb0000bb0000bb00003166001166001166001062cc0022cc0022cc0020c58cf0d6c882c21e48102bc0000000049454e44ae426082');

INSERT INTO Linha (Id, Nome_pt_BR, Nome_en_US, Nome_es_ES) VALUES (1, 'Freios', 'Brakes', 'Frenos'), (2, 'Suspensão', 'Suspension', 'Suspensión'), (3, 'Arrefecimento', 'Cooling', 'Refrigeración');
INSERT INTO Montadora (Id, Nome_pt_BR) VALUES (1, 'Fiat'), (2, 'Volkswagen'), (3, 'Chevrolet');
INSERT INTO Modelo (Id, IdMontadora, Nome_pt_BR) VALUES (1, 1, 'Palio'), (2, 1, 'Uno'), (3, 2, 'Gol'), (4, 2, 'Fox'), (5, 3, 'Onix'), (6, 3, 'Celta');
INSERT INTO Motor (Id, IdModelo, Nome_pt_BR) VALUES (1, 1, '1.0 Fire 8V'), (2, 1, '1.4 Fire 8V'), (3, 2, '1.0 Fire 8V'), (4, 3, '1.0 8V'), (5, 3, '1.6 8V'), (6, 4, '1.6 8V'), (7, 5, '1.0 8V'), (8, 5, '1.4 8V'), (9, 6, '1.0 VHC');
UPDATE Montadora SET Nome_en_US = Nome_pt_BR, Nome_es_ES = Nome_pt_BR;
UPDATE Modelo SET Nome_en_US = Nome_pt_BR, Nome_es_ES = Nome_pt_BR;
UPDATE Motor SET Nome_en_US = Nome_pt_BR, Nome_es_ES = Nome_pt_BR;

INSERT INTO Produto (CodigoDS, IdLinha, Lancamento, DataLancamento) VALUES ('DS-1010', 1, 0, NULL), ('DS-1020', 1, 0, NULL), ('DS-2030', 2, 0, NULL), ('DS-2040', 2, 0, NULL), ('DS-3050', 3, 1, '2026-10-01 00:00:00'), ('DS-3060', 3, 1, '2026-11-15 00:00:00'), ('DS-9990', 1, 0, NULL);
UPDATE Produto SET Imagem = (SELECT B FROM Png) WHERE CodigoDS <> 'DS-1020';
UPDATE Produto SET Imagem1 = (SELECT B FROM Png), Imagem2 = (SELECT B FROM Png), Imagem3 = (SELECT B FROM Png), Imagem4 = (SELECT B FROM Png) WHERE CodigoDS IN ('DS-1010', 'DS-3050');
UPDATE Produto SET Imagem1 = (SELECT B FROM Png), Imagem2 = (SELECT B FROM Png) WHERE CodigoDS = 'DS-2030';

INSERT INTO Aplicacao (Id, CodigoDS, IdMontadora, IdModelo, IdMotor, AnoInicial, AnoFinal, Combustivel_pt_BR, Combustivel_en_US, Combustivel_es_ES, Observacao_pt_BR, Observacao_en_US, Observacao_es_ES) VALUES
 (1, 'DS-1010', 1, 1, 1, 2004, 2012, 'Flex', 'Flex', 'Flex', 'Dianteiro', 'Front', 'Delantero'),
 (2, 'DS-1010', 1, 1, 2, 2006, 2012, 'Flex', 'Flex', 'Flex', 'Dianteiro', 'Front', 'Delantero'),
 (3, 'DS-1010', 1, 2, 3, 2004, 2013, 'Flex', 'Flex', 'Flex', 'Dianteiro', 'Front', 'Delantero'),
 (4, 'DS-1020', 2, 3, 4, 2008, 2016, 'Flex', 'Flex', 'Flex', 'Dianteiro', 'Front', 'Delantero'),
 (5, 'DS-1020', 2, 3, 5, 2008, 2014, 'Gasolina', 'Gasoline', 'Gasolina', 'Dianteiro', 'Front', 'Delantero'),
 (6, 'DS-2030', 2, 4, 6, 2010, 2017, 'Flex', 'Flex', 'Flex', 'Traseiro', 'Rear', 'Trasero'),
 (7, 'DS-2030', 3, 5, 7, 2013, 2019, 'Flex', 'Flex', 'Flex', 'Traseiro', 'Rear', 'Trasero'),
 (8, 'DS-2040', 3, 6, 9, 2002, 2005, 'Álcool', 'Ethanol', 'Etanol', '', '', ''),
 (9, 'DS-2040', 3, 6, 9, 2006, 2011, 'Flex', 'Flex', 'Flex', '', '', ''),
 (10, 'DS-3050', 3, 5, 8, 2020, 2020, 'Flex', 'Flex', 'Flex', 'Com ar-condicionado', 'With air conditioning', 'Con aire acondicionado'),
 (11, 'DS-3050', 1, 2, 3, 2014, 2016, 'Flex', 'Flex', 'Flex', '', '', ''),
 (12, 'DS-3060', 2, 3, 4, 2017, 2022, 'Flex', 'Flex', 'Flex', '', '', ''),
 (13, 'DS-9990', 1, 1, 1, 2000, 2003, 'Gasolina', 'Gasoline', 'Gasolina', '', '', '');
INSERT INTO Similar (CodigoDS, Marca, Similar) VALUES ('DS-1010', 'Frenomax', 'FX-1010.A'), ('DS-1010', 'AutoPrime', 'AP/55.101'), ('DS-1020', 'Frenomax', 'FX-2210'), ('DS-2030', 'Rodex', 'RX#3300'), ('DS-3050', 'AutoPrime', 'AP-7700');
INSERT INTO Caracteristica (CodigoDS, Nome_pt_BR, Nome_en_US, Nome_es_ES, Valor) VALUES
 ('DS-1010', 'Diâmetro', 'Diameter', 'Diámetro', '256 mm'), ('DS-1010', 'Espessura', 'Thickness', 'Espesor', '22 mm'),
 ('DS-1020', 'Diâmetro', 'Diameter', 'Diámetro', '280 mm'), ('DS-2030', 'Comprimento', 'Length', 'Longitud', '412 mm'),
 ('DS-2040', 'Comprimento', 'Length', 'Longitud', '398 mm'), ('DS-3050', 'Vazão', 'Flow', 'Caudal', '120 l/h'),
 ('DS-3060', 'Pressão', 'Pressure', 'Presión', '1,1 bar');
INSERT INTO Imagem (Tipo, Idioma, Imagem) SELECT 'BLOB_MKT', NULL, B FROM Png UNION ALL SELECT 'BLOB_MKT', NULL, B FROM Png UNION ALL SELECT 'BLOB_RODAPE', NULL, B FROM Png
 UNION ALL SELECT 'BLOB_LOGO', NULL, B FROM Png UNION ALL SELECT 'BLOB_FAIXA_HISTORIA', NULL, B FROM Png UNION ALL SELECT 'BLOB_HISTORIA', NULL, B FROM Png;
INSERT INTO DadosExtras (Chave, Valor) VALUES ('[SITE_WELRITIX]', 'https://www.catalog-vendor.example'),
 ('[TERMO].pt_BR', 'Este catálogo é licenciado para consulta de produtos. Copiar ou redistribuir o seu conteúdo não é permitido.'),
 ('[TERMO].en_US', 'This catalogue is licensed for looking up products. Copying or redistributing its content is not allowed.'),
 ('[TERMO].es_ES', 'Este catálogo tiene licencia para consultar productos. No se permite copiar ni redistribuir su contenido.');
INSERT INTO SMTP (Id, Servidor, Porta, Usuario, Senha, Copia1, Copia2) VALUES (1, 'localhost', '2525', 'catalogo@localhost', '', 'copia@localhost', '');
INSERT INTO Departamento (Id, Nome_pt_BR, Nome_en_US, Nome_es_ES, Email) VALUES (1, 'Vendas', 'Sales', 'Ventas', 'vendas@localhost'), (2, 'Suporte técnico', 'Technical support', 'Soporte técnico', 'suporte@localhost');
INSERT INTO Pais (Id, Nome_pt_BR, Nome_en_US, Nome_es_ES) VALUES ('BR', 'Brasil', 'Brazil', 'Brasil'), ('AR', 'Argentina', 'Argentina', 'Argentina');
INSERT INTO Estado (IdPais, Nome_pt_BR) VALUES ('BR', 'Acre'), ('BR', 'Alagoas'), ('BR', 'Amapá'), ('BR', 'Amazonas'), ('BR', 'Bahia'), ('BR', 'Ceará'), ('BR', 'Distrito Federal'),
 ('BR', 'Espírito Santo'), ('BR', 'Goiás'), ('BR', 'Maranhão'), ('BR', 'Mato Grosso'), ('BR', 'Mato Grosso do Sul'), ('BR', 'Minas Gerais'), ('BR', 'Pará'), ('BR', 'Paraíba'),
 ('BR', 'Paraná'), ('BR', 'Pernambuco'), ('BR', 'Piauí'), ('BR', 'Rio de Janeiro'), ('BR', 'Rio Grande do Norte'), ('BR', 'Rio Grande do Sul'), ('BR', 'Rondônia'), ('BR', 'Roraima'),
 ('BR', 'Santa Catarina'), ('BR', 'São Paulo'), ('BR', 'Sergipe'), ('BR', 'Tocantins'),
 ('AR', 'Buenos Aires'), ('AR', 'Catamarca'), ('AR', 'Chaco'), ('AR', 'Chubut'), ('AR', 'Ciudad Autónoma de Buenos Aires'), ('AR', 'Córdoba'), ('AR', 'Corrientes'), ('AR', 'Entre Ríos'),
 ('AR', 'Formosa'), ('AR', 'Jujuy'), ('AR', 'La Pampa'), ('AR', 'La Rioja'), ('AR', 'Mendoza'), ('AR', 'Misiones'), ('AR', 'Neuquén'), ('AR', 'Río Negro'), ('AR', 'Salta'),
 ('AR', 'San Juan'), ('AR', 'San Luis'), ('AR', 'Santa Cruz'), ('AR', 'Santa Fe'), ('AR', 'Santiago del Estero'), ('AR', 'Tierra del Fuego'), ('AR', 'Tucumán');
UPDATE Estado SET Nome_en_US = Nome_pt_BR, Nome_es_ES = Nome_pt_BR;
INSERT INTO Ramo (Id, Nome_pt_BR, Nome_en_US, Nome_es_ES) VALUES (1, 'Varejo de autopeças', 'Auto parts retail', 'Venta de autopartes'), (2, 'Oficina mecânica', 'Repair shop', 'Taller mecánico'), (3, 'Distribuidor', 'Distributor', 'Distribuidor');

INSERT INTO Deletado (CodigoDS) VALUES ('DS-9990');
INSERT INTO AppVersao VALUES (1, '2.18.11.0', 218110, 1, 'https://www.catalog-vendor.example/download/DS-Catalog-2.18.11.0.zip',
 'Correções na busca e novos produtos.', 'Search fixes and new products.', 'Correcciones en la búsqueda y nuevos productos.',
 '9b1f8c3e2d7a4b6c8e0f1a2b3c4d5e6f', 'DS-Catalog-2.18.11.0.zip', 0, 'localhost', 'updates/2.18.11.0');
INSERT INTO ScriptDB VALUES (1, 218101, 'CREATE INDEX IX_Aplicacao_CodigoDS ON Aplicacao (CodigoDS);');
