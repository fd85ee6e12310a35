-- Stand-in do banco de outro programa (o sistema de contabilidade), so com o que o faturamento le e grava; nao e parte do faturamento.
SET NAMES utf8;
DROP DATABASE IF EXISTS `db_contabilidade`;
CREATE DATABASE `db_contabilidade` CHARACTER SET utf8;
USE `db_contabilidade`;

CREATE TABLE `ctb_plano_contas` (
  `CONTA` VARCHAR(30) NOT NULL,
  `DESCRIÇÃO` VARCHAR(100) DEFAULT NULL,
  PRIMARY KEY (`CONTA`)
) ENGINE=InnoDB;

-- Lote de cada periodo (AAAAMM) e tipo (F: faturamento, R: recebimento); fechado pela contabilidade com FECHADO = 'S'.
CREATE TABLE `ctb_lotes` (
  `PERIODO` INT NOT NULL,
  `TIPO` CHAR(1) NOT NULL,
  `FECHADO` CHAR(1) NOT NULL DEFAULT 'N',
  PRIMARY KEY (`PERIODO`, `TIPO`)
) ENGINE=InnoDB;

CREATE TABLE `ctb_lancamentos` (
  `ID` INT NOT NULL AUTO_INCREMENT,
  `PERIODO` INT NOT NULL,
  `TIPO` CHAR(1) NOT NULL,
  `DATA` DATE NOT NULL,
  `CONTA_DEBITO` VARCHAR(30) DEFAULT NULL,
  `CONTA_CREDITO` VARCHAR(30) DEFAULT NULL,
  `VALOR` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `HISTORICO` VARCHAR(255) DEFAULT NULL,
  `ID_FATURA` INT NOT NULL,
  `ID_PARCELA` INT NOT NULL DEFAULT 0,
  `ID_SUB_PARCELA` INT NOT NULL DEFAULT 0,
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB;
