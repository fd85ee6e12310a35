-- Stand-in do banco de parametros compartilhado por outros programas, so com o que o faturamento le; nao e parte do faturamento.
SET NAMES utf8;
DROP DATABASE IF EXISTS `parametros`;
CREATE DATABASE `parametros` CHARACTER SET utf8;
USE `parametros`;

CREATE TABLE `param_sistemas` (
  `nome_parametro` VARCHAR(100) NOT NULL,
  `valor_parametro` VARCHAR(255) DEFAULT NULL
) ENGINE=InnoDB;

-- Estrutura dos centros de custo (cada caractere diferente de '.' e um digito).
INSERT INTO `param_sistemas` (`nome_parametro`, `valor_parametro`) VALUES ('BALANCETE_FINANCEIRO_ESTRUTURA', '99.99.99.9.9');
