-- FTP_FOLHA.mysql.sql: the MySQL/MariaDB web publishing database.
-- Connection.conn names the database folhaweb_ipselbetro (UID=root); FTPBusiness counts and
-- creates FTP_FOLHA there. ComprovanteRendimentoBusiness.SobeDados connects to the database named
-- in the SQL Server table TbWebServidor and calls the procedure spInformeRendimentos, which
-- stores one annual income statement (comprovante de rendimentos) per company, calendar year and
-- beneficiary CPF. Load with the mariadb client (it understands DELIMITER).

CREATE DATABASE IF NOT EXISTS folhaweb_ipselbetro CHARACTER SET utf8mb4;
USE folhaweb_ipselbetro;

-- The same columns as FTPBusiness.CreateTableFTP_FOLHA.
CREATE TABLE IF NOT EXISTS FTP_FOLHA (
    ID INTEGER PRIMARY KEY AUTO_INCREMENT,
    NOME VARCHAR(20),
    CAMINHO VARCHAR(50),
    CHECKSUM VARCHAR(50),
    SITUACAO BIT,
    TAMANHO VARCHAR(50),
    MAQUINA VARCHAR(50),
    USUARIO VARCHAR(50),
    DATAHORA DATETIME
);

-- One row per statement. The Q columns follow the boxes (quadros) of the income statement form,
-- as the procedure's parameters p0101 ... p08a do.
CREATE TABLE IF NOT EXISTS InformeRendimentos (
    IdEmpresa INT NOT NULL,
    AnoCalendario INT NOT NULL,
    Q0101 VARCHAR(20),
    Q0102 VARCHAR(150),
    Q0201 VARCHAR(20) NOT NULL,
    Q0202 VARCHAR(150),
    Q0301 DECIMAL(18,2), Q0302 DECIMAL(18,2), Q0303 DECIMAL(18,2), Q0304 DECIMAL(18,2), Q0305 DECIMAL(18,2),
    Q0401 DECIMAL(18,2), Q0402 DECIMAL(18,2), Q0403 DECIMAL(18,2), Q0404 DECIMAL(18,2), Q0405 DECIMAL(18,2),
    Q0406 DECIMAL(18,2), Q0407 DECIMAL(18,2),
    Q0501 DECIMAL(18,2), Q0502 DECIMAL(18,2), Q0503 DECIMAL(18,2),
    Q06a INT, Q06b INT, Q06c VARCHAR(20),
    Q0601 DECIMAL(18,2), Q0602 DECIMAL(18,2), Q0603 DECIMAL(18,2), Q0604 DECIMAL(18,2), Q0605 DECIMAL(18,2),
    Q0606 DECIMAL(18,2),
    Q07 TEXT,
    Q08a VARCHAR(150),
    DataHora DATETIME,
    PRIMARY KEY (IdEmpresa, AnoCalendario, Q0201)
);

DROP PROCEDURE IF EXISTS spInformeRendimentos;
DELIMITER $$
-- Publishing the same statement again replaces it.
CREATE PROCEDURE spInformeRendimentos (
    IN pIdEmpresa INT, IN pAnoCalendario INT,
    IN p0101 VARCHAR(20), IN p0102 VARCHAR(150), IN p0201 VARCHAR(20), IN p0202 VARCHAR(150),
    IN p0301 DECIMAL(18,2), IN p0302 DECIMAL(18,2), IN p0303 DECIMAL(18,2), IN p0304 DECIMAL(18,2), IN p0305 DECIMAL(18,2),
    IN p0401 DECIMAL(18,2), IN p0402 DECIMAL(18,2), IN p0403 DECIMAL(18,2), IN p0404 DECIMAL(18,2), IN p0405 DECIMAL(18,2),
    IN p0406 DECIMAL(18,2), IN p0407 DECIMAL(18,2),
    IN p0501 DECIMAL(18,2), IN p0502 DECIMAL(18,2), IN p0503 DECIMAL(18,2),
    IN p06a INT, IN p06b INT, IN p06c VARCHAR(20),
    IN p0601 DECIMAL(18,2), IN p0602 DECIMAL(18,2), IN p0603 DECIMAL(18,2), IN p0604 DECIMAL(18,2), IN p0605 DECIMAL(18,2),
    IN p0606 DECIMAL(18,2),
    IN p07 TEXT, IN p08a VARCHAR(150))
BEGIN
    REPLACE INTO InformeRendimentos (IdEmpresa, AnoCalendario, Q0101, Q0102, Q0201, Q0202,
        Q0301, Q0302, Q0303, Q0304, Q0305, Q0401, Q0402, Q0403, Q0404, Q0405, Q0406, Q0407,
        Q0501, Q0502, Q0503, Q06a, Q06b, Q06c, Q0601, Q0602, Q0603, Q0604, Q0605, Q0606,
        Q07, Q08a, DataHora)
    VALUES (pIdEmpresa, pAnoCalendario, p0101, p0102, p0201, p0202,
        p0301, p0302, p0303, p0304, p0305, p0401, p0402, p0403, p0404, p0405, p0406, p0407,
        p0501, p0502, p0503, p06a, p06b, p06c, p0601, p0602, p0603, p0604, p0605, p0606,
        p07, p08a, NOW());
END$$
DELIMITER ;
