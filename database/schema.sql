-- Esquema MariaDB: banco do sistema `fatg3` e banco da empresa de demonstracao `fatg3_demo`, com os registros iniciais.
SET NAMES utf8;

DROP DATABASE IF EXISTS `fatg3`;
DROP DATABASE IF EXISTS `fatg3_demo`;

CREATE DATABASE `fatg3` CHARACTER SET utf8;
USE `fatg3`;

CREATE TABLE `usuarios` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `nome` VARCHAR(100) DEFAULT NULL,
  `login` VARCHAR(30) NOT NULL,
  `senha` VARCHAR(50) DEFAULT NULL,
  `perfil_menu` INT DEFAULT NULL,
  `administrador` TINYINT NOT NULL DEFAULT 0,
  `ultimo_acesso` DATETIME DEFAULT NULL,
  PRIMARY KEY (`id`)
) ENGINE=InnoDB;

CREATE TABLE `usuarios_empresas` (
  `id_usuario` INT NOT NULL,
  `empresa` VARCHAR(64) NOT NULL,
  `permissao` TINYINT NOT NULL DEFAULT 0,
  PRIMARY KEY (`id_usuario`, `empresa`)
) ENGINE=InnoDB;

CREATE TABLE `permissao_menu` (
  `id_permissao` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) DEFAULT NULL,
  PRIMARY KEY (`id_permissao`)
) ENGINE=InnoDB;

CREATE TABLE `permissao_menu_det` (
  `id_detalhe` INT NOT NULL,
  `id_permissao` INT NOT NULL,
  `name` VARCHAR(100) DEFAULT NULL,
  `text` VARCHAR(255) DEFAULT NULL,
  `parent_id` INT DEFAULT NULL,
  `habilitado` TINYINT NOT NULL DEFAULT 0,
  PRIMARY KEY (`id_permissao`, `id_detalhe`)
) ENGINE=InnoDB;

INSERT INTO `usuarios` (`id`, `nome`, `login`, `senha`, `perfil_menu`, `administrador`, `ultimo_acesso`)
VALUES (1, 'Administrador', 'admin', CHAR(225, 228, 237, 233, 238 USING latin1), NULL, 1, NULL);

INSERT INTO `usuarios_empresas` (`id_usuario`, `empresa`, `permissao`) VALUES (1, 'DEMO', 1);

CREATE DATABASE `fatg3_demo` CHARACTER SET utf8;
USE `fatg3_demo`;

CREATE TABLE `configuracao` (
  `parametro` VARCHAR(100) NOT NULL,
  `valor` TEXT,
  `descricao` VARCHAR(255) DEFAULT NULL,
  PRIMARY KEY (`parametro`)
) ENGINE=InnoDB;

CREATE TABLE `rastreamento` (
  `cod_usuario` INT DEFAULT NULL,
  `login_usuario` VARCHAR(30) DEFAULT NULL,
  `descricao` TEXT,
  `data` DATETIME DEFAULT NULL
) ENGINE=InnoDB;

CREATE TABLE `empresa` (
  `id_empresa` INT NOT NULL AUTO_INCREMENT,
  `nome` VARCHAR(255) DEFAULT NULL,
  `cnpj` VARCHAR(18) DEFAULT NULL,
  `ie` VARCHAR(20) DEFAULT NULL,
  `im` VARCHAR(20) DEFAULT NULL,
  `endereco` VARCHAR(255) DEFAULT NULL,
  `numero` VARCHAR(10) DEFAULT NULL,
  `bairro` VARCHAR(100) DEFAULT NULL,
  `cod_municipio` INT DEFAULT NULL,
  `municipio` VARCHAR(100) DEFAULT NULL,
  `cod_uf` INT DEFAULT NULL,
  `uf` CHAR(2) DEFAULT NULL,
  `cep` VARCHAR(9) DEFAULT NULL,
  `fone` VARCHAR(20) DEFAULT NULL,
  `fax` VARCHAR(20) DEFAULT NULL,
  `logotipo` LONGBLOB,
  PRIMARY KEY (`id_empresa`)
) ENGINE=InnoDB;

CREATE TABLE `contatos` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `nome` VARCHAR(255) DEFAULT NULL,
  `email` VARCHAR(255) DEFAULT NULL,
  `email_alternativo` VARCHAR(255) DEFAULT NULL,
  `telefone` VARCHAR(20) DEFAULT NULL,
  `fax` VARCHAR(20) DEFAULT NULL,
  `celular` VARCHAR(20) DEFAULT NULL,
  `endereco` VARCHAR(255) DEFAULT NULL,
  `cep` VARCHAR(9) DEFAULT NULL,
  `cidade` VARCHAR(100) DEFAULT NULL,
  `uf` CHAR(2) DEFAULT NULL,
  `data_alteracao` DATETIME DEFAULT NULL,
  PRIMARY KEY (`id`)
) ENGINE=InnoDB;

CREATE TABLE `clientes` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `contrato` VARCHAR(50) DEFAULT NULL,
  `nome` VARCHAR(255) DEFAULT NULL,
  `cnpj` VARCHAR(18) DEFAULT NULL,
  `ie` VARCHAR(20) DEFAULT NULL,
  `im` VARCHAR(20) DEFAULT NULL,
  `endereco` VARCHAR(255) DEFAULT NULL,
  `numero` VARCHAR(10) DEFAULT NULL,
  `cep` VARCHAR(9) DEFAULT NULL,
  `complemento` VARCHAR(100) DEFAULT NULL,
  `bairro` VARCHAR(100) DEFAULT NULL,
  `cod_municipio` INT DEFAULT NULL,
  `municipio` VARCHAR(100) DEFAULT NULL,
  `cod_uf` INT DEFAULT NULL,
  `uf` CHAR(2) DEFAULT NULL,
  `conta_contabil` VARCHAR(30) DEFAULT NULL,
  `centro_custo_geracao` VARCHAR(30) DEFAULT NULL,
  `centro_custo_comercializacao` VARCHAR(30) DEFAULT NULL,
  `retencao` TINYINT NOT NULL DEFAULT 0,
  `icms` TINYINT NOT NULL DEFAULT 0,
  `id_contato` INT DEFAULT NULL,
  `data_alteracao` DATETIME DEFAULT NULL,
  PRIMARY KEY (`id`)
) ENGINE=InnoDB;

CREATE TABLE `bancos` (
  `id` VARCHAR(3) NOT NULL,
  `nome` VARCHAR(100) DEFAULT NULL,
  `conta_padrao` TINYINT DEFAULT 0,
  `agencia` VARCHAR(20) DEFAULT NULL,
  `conta` VARCHAR(20) DEFAULT NULL,
  `digito` VARCHAR(2) DEFAULT NULL,
  `final_conta_contabil` VARCHAR(30) DEFAULT NULL,
  PRIMARY KEY (`id`)
) ENGINE=InnoDB;

CREATE TABLE `cfop` (
  `cfop` INT NOT NULL,
  `descricao` VARCHAR(255) DEFAULT NULL,
  `aplicacao` TEXT,
  `ativo` VARCHAR(8) NOT NULL DEFAULT 'S',
  PRIMARY KEY (`cfop`)
) ENGINE=InnoDB;

CREATE TABLE `faturas` (
  `id_fatura` INT NOT NULL AUTO_INCREMENT,
  `id_nfe` INT DEFAULT NULL,
  `id_usuario` INT DEFAULT NULL,
  `id_cliente` INT NOT NULL,
  `mes_fatura` INT NOT NULL,
  `ano_fatura` INT NOT NULL,
  `cfop` INT DEFAULT NULL,
  `data_emissao` DATE DEFAULT NULL,
  `consumo` DECIMAL(20,10) DEFAULT NULL,
  `valor_unitario` DECIMAL(20,10) DEFAULT NULL,
  `valor_ajuste_mre` DECIMAL(15,2) DEFAULT NULL,
  `historico_ajuste_mre` VARCHAR(255) DEFAULT NULL,
  `base_calculo_icms` DECIMAL(15,2) DEFAULT NULL,
  `aliquota_icms` DECIMAL(20,10) NOT NULL DEFAULT 0,
  `valor_icms` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `valor_pis` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `valor_cofins` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `valor_total` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `valor_extenso` VARCHAR(255) DEFAULT NULL,
  `cancelada` CHAR(1) NOT NULL DEFAULT 'N',
  `geracao_propria` TINYINT NOT NULL DEFAULT 0,
  `fornecimento` TINYINT NOT NULL DEFAULT 0,
  `data_exportacao_contabil` DATE DEFAULT NULL,
  `data_exportacao_financeiro` DATE DEFAULT NULL,
  PRIMARY KEY (`id_fatura`)
) ENGINE=InnoDB;

CREATE TABLE `faturas_itens` (
  `id_fatura` INT NOT NULL,
  `id_tipo_item` INT DEFAULT NULL,
  `descricao` VARCHAR(255) DEFAULT NULL,
  `cfop` INT DEFAULT NULL,
  `unidade` VARCHAR(10) DEFAULT NULL,
  `quantidade` DECIMAL(20,10) NOT NULL DEFAULT 0,
  `valor_unitario` DECIMAL(20,10) NOT NULL DEFAULT 0,
  `base_icms` DECIMAL(20,10) NOT NULL DEFAULT 0,
  `aliquota_icms` DECIMAL(20,10) NOT NULL DEFAULT 0,
  `valor_icms` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `valor_total` DECIMAL(15,2) NOT NULL DEFAULT 0
) ENGINE=InnoDB;

CREATE TABLE `parcelas` (
  `id_fatura` INT NOT NULL,
  `id_parcela` INT NOT NULL,
  `id_sub_parcela` INT NOT NULL DEFAULT 1,
  `valor_parcela` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `valor_extenso` VARCHAR(255) NULL,
  `data_vencimento` DATE DEFAULT NULL,
  `data_criacao` DATE DEFAULT NULL,
  `data_pagamento` DATE DEFAULT NULL,
  `valor_pago` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `valor_retido` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `id_banco` VARCHAR(3) DEFAULT NULL,
  `conta_contabil` VARCHAR(30) DEFAULT NULL,
  `data_exportacao_contabil` DATE DEFAULT NULL,
  `data_exportacao_financeiro` DATE DEFAULT NULL,
  PRIMARY KEY (`id_fatura`, `id_parcela`, `id_sub_parcela`)
) ENGINE=InnoDB;

CREATE TABLE `impostos` (
  `id_fatura` INT NOT NULL,
  `id_parcela` INT NOT NULL,
  `id_cliente` INT DEFAULT NULL,
  `descricao` VARCHAR(20) DEFAULT NULL,
  `percentual` DECIMAL(7,4) NOT NULL DEFAULT 0,
  `valor` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `final_conta_contabil` VARCHAR(30) DEFAULT NULL,
  `base_calculo` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `data_pagamento` DATE DEFAULT NULL
) ENGINE=InnoDB;

CREATE TABLE `cancelamentos` (
  `id_fatura` INT NOT NULL,
  `id_parcela` INT NOT NULL,
  `id_cliente` INT DEFAULT NULL,
  `id_banco` VARCHAR(3) DEFAULT NULL,
  `id_usuario` INT DEFAULT NULL,
  `data_cancelamento` DATE DEFAULT NULL,
  `data_pagamento` DATE DEFAULT NULL,
  `valor_parcela` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `valor_retido` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `valor_pago` DECIMAL(15,2) NOT NULL DEFAULT 0,
  `motivo` TEXT
) ENGINE=InnoDB;

CREATE TABLE `cod_uf_municipio` (
  `cod_uf` INT NOT NULL,
  `uf` CHAR(2) NOT NULL,
  `cod_municipio` INT NOT NULL,
  `nome_municipio` VARCHAR(100) NOT NULL,
  PRIMARY KEY (`cod_municipio`)
) ENGINE=InnoDB;

CREATE TABLE `pesquisa` (`tabela` varchar(50) default NULL COMMENT 'Nome da tabela de origem do campo',`campo` varchar(50) default '' COMMENT 'Nome do Campo',`descricao` varchar(100) default NULL COMMENT 'Descrição do campo',`filtro` char(1) NOT NULL default 'N' COMMENT 'É filtro? S=Sim N=Não',`coluna` char(1) NOT NULL default 'N' COMMENT 'É coluna? S=Sim N=Não',`formato` varchar(50) default NULL COMMENT 'Formato do campo',`tipo_pesquisa` char(1) NOT NULL default 'P' COMMENT 'Tipo de Pesquisa I=Inteira ou P=Parcial',`tamanho_coluna` int(11) default NULL COMMENT 'Tamanho da coluna',`alinhamento` char(1) default 'E' COMMENT 'Alinhamento da Coluna Direita, Esquerda, Centralizada',`ordem` int(11) default NULL COMMENT 'Ordem dos campos na tela',UNIQUE KEY `un_pes_padrao` (`tabela`,`campo`)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COMMENT='Tabela de informações da Pesquisa Padrão';

INSERT  INTO `pesquisa`(`tabela`,`campo`,`descricao`,`filtro`,`coluna`,`formato`,`tipo_pesquisa`,`tamanho_coluna`,`alinhamento`,`ordem`) VALUES
('bancos','id','Número','S','S',NULL,'P',50,'D',1),
('bancos','nome','Nome','S','S',NULL,'P',100,'E',2),
('bancos','agencia','Agência','S','S',NULL,'P',100,'E',3),
('bancos','conta','Conta Corrente','S','S',NULL,'P',100,'E',4),
('bancos','digito','Dígito','N','S',NULL,'P',100,'E',5),
('bancos','final_conta_contabil','Conta Contábil','S','S',NULL,'P',100,'E',6),
('clientes','id','Código','S','S',NULL,'P',50,'D',1),
('clientes','nome','Razão Social','S','S',NULL,'P',100,'E',2),
('clientes','cnpj','CNPJ','S','S',NULL,'P',100,'E',3),
('clientes','ie','Inscrição Estadual','N','S',NULL,'P',100,'E',4),
('clientes','endereco','Endereço','N','S',NULL,'P',100,'E',5),
('clientes','numero','Número','N','S',NULL,'P',100,'E',6),
('clientes','cep','CEP','N','S',NULL,'P',100,'E',7),
('clientes','complemento','Complemento','N','S',NULL,'P',100,'E',8),
('clientes','bairro','Bairro','N','S',NULL,'P',100,'E',9),
('clientes','municipio','Município','S','S',NULL,'P',100,'E',10),
('clientes','uf','UF','S','S',NULL,'P',100,'E',11),
('clientes','data_alteracao','Data de Alteração','N','S',NULL,'P',100,'E',12),
('contatos','id','Código','S','S',NULL,'P',50,'D',1),
('contatos','nome','Nome','S','S',NULL,'P',100,'E',2),
('contatos','email','E-mail','S','S',NULL,'P',100,'E',3),
('contatos','endereco','Endereço','S','S',NULL,'P',100,'E',4),
('contatos','cep','CEP','N','S',NULL,'P',100,'E',5),
('contatos','cidade','Município','S','S',NULL,'P',100,'E',6),
('contatos','uf','UF','N','S',NULL,'P',100,'E',7),
('contatos','telefone','Telefone Fixo','N','S',NULL,'P',100,'E',8),
('contatos','celular','Telefone Celular','N','S',NULL,'P',100,'E',9),
('contatos','fax','Fax','N','S',NULL,'P',100,'E',10),
('contatos','data_alteracao','Data de Alteração','N','S',NULL,'P',100,'E',11),
('fatg3.permissao_menu','id_permissao','Código','S','S',NULL,'P',50,'D',1),
('fatg3.permissao_menu','descricao','Descrição','S','S',NULL,'P',100,'E',2),
('fatg3.usuarios','id','Código','S','S',NULL,'P',50,'D',1),
('fatg3.usuarios','nome','Nome Completo','S','S',NULL,'P',100,'E',2),
('fatg3.usuarios','login','Login','S','S',NULL,'P',100,'E',3),
('fatg3.usuarios','administrador','Administrador','N','S',NULL,'P',100,'E',4),
('fatg3.usuarios','perfil_menu','Perfil de Acesso Aos Menus','S','S',NULL,'P',100,'E',5),
('fatg3.usuarios','ultimo_acesso','Data do Último Acesso','N','S',NULL,'P',100,'E',6);

INSERT INTO `empresa` (`id_empresa`, `nome`, `cnpj`, `ie`, `im`, `endereco`, `numero`, `bairro`, `cod_municipio`, `municipio`, `cod_uf`, `uf`, `cep`, `fone`, `fax`, `logotipo`)
VALUES (1, 'Geradora Demonstração Ltda', '11.222.333/0001-81', '101234567', '1234567', 'Avenida Central', '100', 'Centro', 5208707, 'Goiânia', 52, 'GO', '74000-000', '(62) 3000-0000', '(62) 3000-0001', NULL);

INSERT INTO `cod_uf_municipio` (`cod_uf`, `uf`, `cod_municipio`, `nome_municipio`) VALUES
(52, 'GO', 5208707, 'Goiânia'),
(35, 'SP', 3550308, 'São Paulo');

INSERT INTO `cfop` (`cfop`, `descricao`, `aplicacao`, `ativo`) VALUES
(5000, 'Saídas ou prestações de serviços para o estado', NULL, 'GRUPO'),
(5250, 'Vendas de energia elétrica', NULL, 'SUBGRUPO'),
(5251, 'Venda de energia elétrica para distribuição ou comercialização', NULL, 'S'),
(5252, 'Venda de energia elétrica para estabelecimento industrial', NULL, 'S'),
(5253, 'Venda de energia elétrica para estabelecimento comercial', NULL, 'S'),
(5254, 'Venda de energia elétrica para estabelecimento prestador de serviço de transporte', NULL, 'S'),
(5255, 'Venda de energia elétrica para estabelecimento prestador de serviço de comunicação', NULL, 'S'),
(5256, 'Venda de energia elétrica para estabelecimento de produtor rural', NULL, 'S'),
(5257, 'Venda de energia elétrica para consumo por demanda contratada', NULL, 'S'),
(5258, 'Venda de energia elétrica a não contribuinte', NULL, 'S'),
(6000, 'Saídas ou prestações de serviços para outros estados', NULL, 'GRUPO'),
(6250, 'Vendas de energia elétrica', NULL, 'SUBGRUPO'),
(6251, 'Venda de energia elétrica para distribuição ou comercialização', NULL, 'S'),
(6252, 'Venda de energia elétrica para estabelecimento industrial', NULL, 'S'),
(6253, 'Venda de energia elétrica para estabelecimento comercial', NULL, 'S'),
(6254, 'Venda de energia elétrica para estabelecimento prestador de serviço de transporte', NULL, 'S'),
(6255, 'Venda de energia elétrica para estabelecimento prestador de serviço de comunicação', NULL, 'S'),
(6256, 'Venda de energia elétrica para estabelecimento de produtor rural', NULL, 'S'),
(6257, 'Venda de energia elétrica para consumo por demanda contratada', NULL, 'S'),
(6258, 'Venda de energia elétrica a não contribuinte', NULL, 'S');

INSERT INTO `configuracao` (`parametro`, `valor`, `descricao`) VALUES
('aliquota.icms.ac', '0', NULL),
('aliquota.icms.al', '0', NULL),
('aliquota.icms.am', '0', NULL),
('aliquota.icms.ap', '0', NULL),
('aliquota.icms.ba', '0', NULL),
('aliquota.icms.ce', '0', NULL),
('aliquota.icms.df', '0', NULL),
('aliquota.icms.es', '0', NULL),
('aliquota.icms.go', '0', NULL),
('aliquota.icms.ma', '0', NULL),
('aliquota.icms.mg', '0', NULL),
('aliquota.icms.ms', '0', NULL),
('aliquota.icms.mt', '0', NULL),
('aliquota.icms.pa', '0', NULL),
('aliquota.icms.pb', '0', NULL),
('aliquota.icms.pe', '0', NULL),
('aliquota.icms.pi', '0', NULL),
('aliquota.icms.pr', '0', NULL),
('aliquota.icms.rj', '0', NULL),
('aliquota.icms.rn', '0', NULL),
('aliquota.icms.ro', '0', NULL),
('aliquota.icms.rr', '0', NULL),
('aliquota.icms.rs', '0', NULL),
('aliquota.icms.sc', '0', NULL),
('aliquota.icms.se', '0', NULL),
('aliquota.icms.sp', '0', NULL),
('aliquota.icms.to', '0', NULL),
('AutoUpdate.RemotePath', '', 'Caminho do sistema de atualização automática.'),
('autoUpdate.rede.checarAoIniciar', 'S', 'Indica se o sistema deve verificar atualizações na rede ao iniciar.'),
('autoUpdate.internet.checarAoIniciar', 'N', 'Indica se o sistema deve verificar atualizações na Internet ao iniciar.'),
('contab.bancoDados', 'db_contabilidade', 'Banco de dados MySQL do sistema de contabilidade.'),
('contab.conta.fat.c.ajusteMreNegativo', '112.01.1.1.01.00.002', NULL),
('contab.conta.fat.c.ajusteMrePositivo', '112.01.1.1.01.00.003', NULL),
('contab.conta.fat.c.cofins1', '211.31.1.0.00.00.011', NULL),
('contab.conta.fat.c.cofins2', '211.31.1.0.00.00.011', NULL),
('contab.conta.fat.c.icms1', '211.31.1.0.00.00.009', NULL),
('contab.conta.fat.c.icms2', '211.31.1.0.00.00.009', NULL),
('contab.conta.fat.c.pis1', '211.31.1.0.00.00.010', NULL),
('contab.conta.fat.c.pis2', '211.31.1.0.00.00.010', NULL),
('contab.conta.fat.c.receita1', '611.01.1.1.01.00.001', 'Conta de receita; origem: geração própria / destino: consumidor final.'),
('contab.conta.fat.c.receita2', '611.01.1.1.02.00.001', 'Conta de receita; origem: comercialização / destino: consumidor final.'),
('contab.conta.fat.c.receita3', '611.05.1.1.01.00.001', 'Conta de receita; origem: geração própria / destino: comercializador.'),
('contab.conta.fat.c.receita4', '611.05.1.1.02.00.001', 'Conta de receita; origem: comercialização / destino: comercializador.'),
('contab.conta.fat.d.cofins1', '611.01.6.1.21.00.001', NULL),
('contab.conta.fat.d.cofins2', '611.05.6.1.21.00.001', NULL),
('contab.conta.fat.d.icms1', '611.01.6.1.22.00.001', NULL),
('contab.conta.fat.d.icms2', '611.05.6.1.22.00.001', NULL),
('contab.conta.fat.d.pis1', '611.01.6.1.21.00.002', NULL),
('contab.conta.fat.d.pis2', '611.05.6.1.21.00.002', NULL),
('contab.contabilizarFaturasPelaDataDeEmissao', 'S', 'Indica se a contabilização deve ou não ser feita pela data de emissão da fatura.'),
('contab.historico.arrec.recebimento', 'RECEBIMENTO NF [id_nfe] DE [nome]', NULL),
('contab.historico.fat.cofins', 'VALOR REF. COFINS S/ VENDA DE ENERGIA ELÉTRICA CONF. NF [id_nfe]', NULL),
('contab.historico.fat.icms', 'VALOR REF. ICMS S/ VENDA DE ENERGIA ELÉTRICA CONF. NF [id_nfe]', NULL),
('contab.historico.fat.pis', 'VALOR REF. PIS S/ VENDA DE ENERGIA ELÉTRICA CONF. NF [id_nfe]', NULL),
('contab.historico.fat.receita', 'RECEITA DE VENDA DE ENERGIA ELÉTRICA CONF. NF [id_nfe] À [nome]', NULL),
('CONTAB_CONTA_ANALITICA_LUCRO_ARREDONDAMENTO', '00.001', NULL),
('CONTAB_CONTA_ANALITICA_PREJUIZO_ARREDONDAMENTO', '00.001', NULL),
('fatura.descricao.consumoFaturado', 'Energia Elétrica', 'Descrição do item referente à venda de energia elétrica.'),
('fatura.ultimoIdNFeUtilizado', '0', 'Último número de NF-e utilizado.'),
('impostos.conta.cofins', '00.009', NULL),
('impostos.conta.csll', '00.010', NULL),
('impostos.conta.irrf', '00.007', NULL),
('impostos.conta.pis', '00.008', NULL),
('impostos.incidePisCofins', 'S', 'Indica se incide PIS e COFINS sobre o valor do faturamento.'),
('impostos.percentual.cofins', '3', NULL),
('impostos.percentual.csll', '1', NULL),
('impostos.percentual.irrf', '1,2', NULL),
('impostos.percentual.irrf_uniao', '4,8', NULL),
('impostos.percentual.pis', '0,65', NULL),
('integracao.financeiro.ativa', 'S', NULL),
('integracao.financeiro.centroCusto.cofins.comercializacao', '00.00.00.0.0', NULL),
('integracao.financeiro.centroCusto.cofins.geracao', '00.00.00.0.0', NULL),
('integracao.financeiro.centroCusto.icms.comercializacao', '00.00.00.0.0', NULL),
('integracao.financeiro.centroCusto.icms.geracao', '00.00.00.0.0', NULL),
('integracao.financeiro.centroCusto.pis.comercializacao', '00.00.00.0.0', NULL),
('integracao.financeiro.centroCusto.pis.geracao', '00.00.00.0.0', NULL),
('integracao.financeiro.databaseName', 'db_financeiro', 'Banco de dados MySQL do sistema financeiro.'),
('integracao.financeiro.diaVencimento.cofins', '0', NULL),
('integracao.financeiro.diaVencimento.icms', '0', NULL),
('integracao.financeiro.diaVencimento.pis', '0', NULL),
('integracao.financeiro.fornecedor.cofins', '0', NULL),
('integracao.financeiro.fornecedor.icms', '0', NULL),
('integracao.financeiro.fornecedor.pis', '0', NULL),
('nfe.infoAdicionais.icms.naoIncidencia.dentroEstado', 'ICMS não destacado conforme Artigo 30 do Anexo VIII - Decreto 4.852/97 - RCTE/GO.', 'Mensagem de isenção de ICMS em operações de venda de energia para dentro do estado.'),
('nfe.infoAdicionais.icms.naoIncidencia.foraEstado', 'Não incidência de ICMS conforme Artigo 79, Inciso I, alínea b - Decreto 4.852/97 - RCTE/GO.', 'Mensagem de isenção de ICMS em operações de venda de energia para fora do estado.'),
('parcela.vencimento', '2', 'Indica como devem ser geradas as datas de vencimento das parcelas. [1: 15, 25, 05 / 2: 20, 30 e 10]');
