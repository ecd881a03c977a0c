-- FolhaAuxiliar.sql: schema of the FolhaAuxiliar database (Connection.bancoAuxiliar and the
-- [FolhaAuxiliar].[dbo].X names in the program's SQL): read-only lookup tables, mostly public
-- eSocial tables, IBGE municipality codes and bank codes. Plain CREATE TABLE statements,
-- separated by GO lines, then the few rows a job needs.

CREATE TABLE AjudaLeiauteBancarioForm (
    Ajuda VARCHAR(4000) NULL,
    Campo VARCHAR(255) NULL,
    Caption VARCHAR(255) NULL,
    Tabela VARCHAR(255) NULL
)
GO

CREATE TABLE Bancos (
    ID INT NULL,
    NOME VARCHAR(255) NULL
)
GO

CREATE TABLE CBO (
    Codigo VARCHAR(255) NULL,
    DESCRICAO VARCHAR(4000) NULL,
    Tipo VARCHAR(255) NULL
)
GO

CREATE TABLE CID (
    Codigo VARCHAR(255) NULL,
    NOME VARCHAR(255) NULL,
    SEXO VARCHAR(255) NULL
)
GO

CREATE TABLE CidadeIBGE (
    CIDADE VARCHAR(255) NULL,
    CodigoIBGECidade INT NULL,
    CodigoIBGEEstado INT NULL,
    Estado VARCHAR(255) NULL
)
GO

CREATE TABLE CNAE (
    CodigoCNAE INT NULL,
    DescricaoCNAE VARCHAR(4000) NULL
)
GO

CREATE TABLE CodigoReceitaDirf (
    Codigo VARCHAR(255) NULL,
    DESCRICAO VARCHAR(4000) NULL,
    DescricaoTipo VARCHAR(4000) NULL,
    OBS VARCHAR(4000) NULL,
    Tipo INT NULL
)
GO

CREATE TABLE CodigoTabela (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL,
    OBS VARCHAR(4000) NULL
)
GO

CREATE TABLE DeParaDespesaFolha19 (
    CATEGORIA VARCHAR(255) NULL,
    ContaFinanceira INT NULL,
    Geral VARCHAR(255) NULL
)
GO

CREATE TABLE OrgaoAudesp (
    CodigoEntidade VARCHAR(255) NULL,
    CodigoMunicipio VARCHAR(255) NULL,
    Municipio VARCHAR(255) NULL,
    NomeEntidade VARCHAR(255) NULL
)
GO

CREATE TABLE ORGAOCLASSE (
    ID INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE PagamentoGPS (
    CodigoReceita INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE RAISCODMOT (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE RegrasAposentadoria (
    ID INT NULL,
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE SIAFI (
    Codigo INT NULL,
    ESFERA VARCHAR(255) NULL,
    Municipio VARCHAR(255) NULL,
    UF VARCHAR(255) NULL
)
GO

CREATE TABLE TABELA03 (
    Codigo VARCHAR(255) NULL,
    DataInicio DATETIME NULL,
    DataTermino DATETIME NULL,
    DESCRICAO VARCHAR(4000) NULL,
    NOME VARCHAR(255) NULL
)
GO

CREATE TABLE Tabela04 (
    CodigoFPAS INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela1 (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL,
    GRUPO VARCHAR(255) NULL
)
GO

CREATE TABLE Tabela10 (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL,
    Preenchimento VARCHAR(255) NULL
)
GO

CREATE TABLE Tabela13 (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela14e15 (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL,
    Tipo VARCHAR(255) NULL
)
GO

CREATE TABLE Tabela16 (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela17 (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela18 (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela19 (
    Codigo VARCHAR(255) NULL,
    DataInicio DATETIME NULL,
    DataTermino DATETIME NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela20 (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela23 (
    ID INT NULL,
    Codigo VARCHAR(255) NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela24 (
    Codigo VARCHAR(255) NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela25 (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela26 (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela27 (
    Codigo VARCHAR(255) NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela28 (
    Codigo VARCHAR(255) NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela29 (
    Codigo VARCHAR(255) NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela6 (
    Codigo VARCHAR(255) NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE Tabela7 (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL
)
GO

CREATE TABLE TipoVerba (
    Codigo INT NULL,
    DESCRICAO VARCHAR(4000) NULL,
    Tipo VARCHAR(255) NULL
)
GO

-- Rows a job needs, all from public tables.

-- Bancos: bank codes of the Brazilian payment system (COMPE codes, published by the Central Bank).
INSERT INTO Bancos (ID, NOME) VALUES (1, 'Banco do Brasil S.A.')
GO
INSERT INTO Bancos (ID, NOME) VALUES (33, 'Banco Santander (Brasil) S.A.')
GO
INSERT INTO Bancos (ID, NOME) VALUES (104, 'Caixa Econômica Federal')
GO
INSERT INTO Bancos (ID, NOME) VALUES (237, 'Banco Bradesco S.A.')
GO
INSERT INTO Bancos (ID, NOME) VALUES (341, 'Itaú Unibanco S.A.')
GO

-- CidadeIBGE: IBGE municipality and state codes (public IBGE table).
INSERT INTO CidadeIBGE (CodigoIBGECidade, CIDADE, Estado, CodigoIBGEEstado) VALUES (3550308, 'São Paulo', 'SP', 35)
GO
INSERT INTO CidadeIBGE (CodigoIBGECidade, CIDADE, Estado, CodigoIBGEEstado) VALUES (3509502, 'Campinas', 'SP', 35)
GO
INSERT INTO CidadeIBGE (CodigoIBGECidade, CIDADE, Estado, CodigoIBGEEstado) VALUES (3304557, 'Rio de Janeiro', 'RJ', 33)
GO
INSERT INTO CidadeIBGE (CodigoIBGECidade, CIDADE, Estado, CodigoIBGEEstado) VALUES (3106200, 'Belo Horizonte', 'MG', 31)
GO

-- Tabela1: eSocial table 01, worker categories (public eSocial tables), with their group.
INSERT INTO Tabela1 (Codigo, DESCRICAO, Grupo) VALUES (101, 'Empregado - Geral', 'Empregado e Trabalhador Temporário')
GO
INSERT INTO Tabela1 (Codigo, DESCRICAO, Grupo) VALUES (301, 'Servidor público titular de cargo efetivo', 'Agente Público')
GO
INSERT INTO Tabela1 (Codigo, DESCRICAO, Grupo) VALUES (302, 'Servidor público ocupante de cargo exclusivo em comissão', 'Agente Público')
GO
INSERT INTO Tabela1 (Codigo, DESCRICAO, Grupo) VALUES (306, 'Servidor público contratado por tempo determinado', 'Agente Público')
GO
INSERT INTO Tabela1 (Codigo, DESCRICAO, Grupo) VALUES (701, 'Contribuinte individual - Autônomo em geral', 'Contribuinte Individual')
GO
