-- Stand-in do banco de outro programa (o sistema financeiro), so com o que o faturamento le e grava; nao e parte do faturamento.
SET NAMES utf8;
DROP DATABASE IF EXISTS `db_financeiro`;
CREATE DATABASE `db_financeiro` CHARACTER SET utf8;
USE `db_financeiro`;

CREATE TABLE `contas_receber` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `cnpj_cliente` VARCHAR(18) DEFAULT NULL,
  `centro_custo` VARCHAR(30) DEFAULT NULL,
  `documento` VARCHAR(20) DEFAULT NULL,
  `data_emissao` DATE DEFAULT NULL,
  `data_vencimento` DATE DEFAULT NULL,
  `valor` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `data_pagamento` DATE DEFAULT NULL,
  `valor_pago` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `id_fatura` INT NOT NULL,
  `id_parcela` INT NOT NULL,
  PRIMARY KEY (`id`)
) ENGINE=InnoDB;

CREATE TABLE `contas_pagar` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_fornecedor` INT DEFAULT NULL,
  `centro_custo` VARCHAR(30) DEFAULT NULL,
  `documento` VARCHAR(20) DEFAULT NULL,
  `historico` VARCHAR(255) DEFAULT NULL,
  `data_emissao` DATE DEFAULT NULL,
  `data_vencimento` DATE DEFAULT NULL,
  `valor` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `id_fatura` INT NOT NULL,
  PRIMARY KEY (`id`)
) ENGINE=InnoDB;
