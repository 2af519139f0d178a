-- Schema of the cadastro module: the databases `nss` and `medicao`, the tables and columns that the
-- program reads and writes, the program's MariaDB user and the rows that the start needs.

CREATE DATABASE IF NOT EXISTS `nss` CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS `medicao` CHARACTER SET utf8mb4;

CREATE USER IF NOT EXISTS 'medicao'@'localhost' IDENTIFIED BY 'medicao';
GRANT ALL PRIVILEGES ON `nss`.* TO 'medicao'@'localhost';
GRANT ALL PRIVILEGES ON `medicao`.* TO 'medicao'@'localhost';

USE `nss`;

CREATE TABLE IF NOT EXISTS `usuarios` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `login` VARCHAR(50) NOT NULL UNIQUE,
  `nome` VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS `sistemas` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `prefixo_tabelas` VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS `permissao_menu` (
  `id_permissao` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(100)
);

INSERT IGNORE INTO `usuarios` (`id`, `login`, `nome`) VALUES (1, 'admin', 'ADMINISTRADOR');

USE `medicao`;

CREATE TABLE IF NOT EXISTS `empresa` (
  `id_empresa` INT NOT NULL PRIMARY KEY,
  `sigla` VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS `configuracoes` (
  `nome` VARCHAR(100) NOT NULL PRIMARY KEY,
  `tipo` VARCHAR(20),
  `valor` VARCHAR(255),
  `padrao` VARCHAR(255),
  `descricao` VARCHAR(255)
);

CREATE TABLE IF NOT EXISTS `auditoria` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `tabela` VARCHAR(100),
  `id_registro` INT,
  `operacao` CHAR(1),
  `id_usuario` INT,
  `data_hora` DATETIME,
  `texto1` VARCHAR(255),
  `texto2` VARCHAR(255),
  `texto3` VARCHAR(255),
  `texto4` VARCHAR(255)
);

CREATE TABLE IF NOT EXISTS `corrente` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(255),
  `corrente_minima` DOUBLE,
  `corrente_maxima` DOUBLE,
  `unidade` VARCHAR(10),
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `id_usuario` INT,
  `data_hora_usuario` DATETIME
);

CREATE TABLE IF NOT EXISTS `potencia` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(255),
  `potencia_minima` DOUBLE,
  `potencia_maxima` DOUBLE,
  `unidade` VARCHAR(10),
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `id_usuario` INT,
  `data_hora_usuario` DATETIME
);

CREATE TABLE IF NOT EXISTS `tensao` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(255),
  `tensao_minima` DOUBLE,
  `tensao_maxima` DOUBLE,
  `unidade` VARCHAR(10),
  `ativo` TINYINT(1) NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS `disjuntor` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(255),
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `id_usuario` INT,
  `data_hora_usuario` DATETIME
);

CREATE TABLE IF NOT EXISTS `fabricante` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(255),
  `sigla` VARCHAR(20),
  `croqui` TINYINT(1) NOT NULL DEFAULT 0,
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `id_usuario` INT,
  `data_hora_usuario` DATETIME
);

CREATE TABLE IF NOT EXISTS `grandeza_medida` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(255),
  `croqui` TINYINT(1) NOT NULL DEFAULT 0,
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `id_usuario` INT,
  `data_hora_usuario` DATETIME
);

CREATE TABLE IF NOT EXISTS `local_instalacao` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(255),
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `id_usuario` INT,
  `data_hora_usuario` DATETIME
);

CREATE TABLE IF NOT EXISTS `ramal_formacao` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(255),
  `sigla` VARCHAR(20),
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `id_usuario` INT,
  `data_hora_usuario` DATETIME
);

CREATE TABLE IF NOT EXISTS `ramal_isolacao` LIKE `ramal_formacao`;
CREATE TABLE IF NOT EXISTS `ramal_material` LIKE `ramal_formacao`;
CREATE TABLE IF NOT EXISTS `proprietario` LIKE `ramal_formacao`;

CREATE TABLE IF NOT EXISTS `ramal` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `id_almox` INT,
  `descricao_almox` VARCHAR(255),
  `fase_a` CHAR(1),
  `fase_b` CHAR(1),
  `fase_c` CHAR(1),
  `fase_n` CHAR(1),
  `tipo_ligacao` VARCHAR(20),
  `ativo` TINYINT(1) NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS `ramal_tensao_isolacao` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(255),
  `ativo` TINYINT(1) NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS `tipo_fase` LIKE `ramal_tensao_isolacao`;
CREATE TABLE IF NOT EXISTS `tipo_medidor` LIKE `ramal_tensao_isolacao`;
CREATE TABLE IF NOT EXISTS `tipo_padrao_medicao` LIKE `ramal_tensao_isolacao`;

CREATE TABLE IF NOT EXISTS `tipo_posto` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(255),
  `sigla` VARCHAR(20),
  `ativo` TINYINT(1) NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS `tipo_unidade` LIKE `tipo_posto`;

CREATE TABLE IF NOT EXISTS `situacao` LIKE `tipo_posto`;

CREATE TABLE IF NOT EXISTS `transformador` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `instalacao` VARCHAR(255),
  `id_almox` INT,
  `descricao_almox` VARCHAR(255),
  `id_usuario` INT,
  `data_hora_usuario` DATETIME
);

-- Tables of the almoxarifado, read by its searches (the caller names their database).
CREATE TABLE IF NOT EXISTS `fornecedor` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `nome` VARCHAR(255),
  `tipo` CHAR(1),
  `cnpj` VARCHAR(20),
  `municipio` VARCHAR(100),
  `uf` CHAR(2)
);

CREATE TABLE IF NOT EXISTS `material` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(255),
  `unidade` VARCHAR(10)
);

CREATE TABLE IF NOT EXISTS `tipo_medidor_almox` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `id_almox` INT,
  `descricao_almox` VARCHAR(255),
  `numero` VARCHAR(50),
  `modelo` VARCHAR(100),
  `fase_ligacao` VARCHAR(4),
  `numero_digitos` INT,
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `id_tipo_medidor` INT,
  `descricao_tipo_medidor` VARCHAR(255),
  `id_tipo_fase` INT,
  `descricao_tipo_fase` VARCHAR(255),
  `descricao_tipo_grandeza_medida` VARCHAR(255),
  `id_tensao` INT,
  `descricao_tensao` VARCHAR(255),
  `id_corrente` INT,
  `descricao_corrente` VARCHAR(255),
  `tipo_medicao` CHAR(1),
  `id_tipo_padrao_medicao` INT,
  `descricao_tipo_padrao_medicao` VARCHAR(255)
);

CREATE TABLE IF NOT EXISTS `medidor` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `id_almox` INT,
  `numero` VARCHAR(50),
  `modelo` VARCHAR(100),
  `data_aquisicao` DATE,
  `data_instalacao` DATE,
  `data_fabricacao` DATE,
  `data_desativacao` DATE,
  `fase_ligacao` VARCHAR(4),
  `numero_digitos` INT,
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `id_tipo_medidor_almox` INT,
  `descricao_tipo_medidor_almox` VARCHAR(255),
  `id_tipo_medidor` INT,
  `descricao_tipo_medidor` VARCHAR(255),
  `id_transformador` INT,
  `descricao_transformador` VARCHAR(255),
  `id_tipo_fase` INT,
  `descricao_tipo_fase` VARCHAR(255),
  `descricao_tipo_grandeza_medida` VARCHAR(255),
  `id_tipo_padrao_medicao` INT,
  `descricao_tipo_padrao_medicao` VARCHAR(255),
  `id_fabricante` INT,
  `descricao_fabricante` VARCHAR(255),
  `id_disjuntor` INT,
  `descricao_disjuntor` VARCHAR(255),
  `id_tensao` INT,
  `descricao_tensao` VARCHAR(255),
  `id_corrente` INT,
  `descricao_corrente` VARCHAR(255),
  `situacao` CHAR(1),
  `tipo_medicao` CHAR(1),
  `const_kvarh` DOUBLE NOT NULL DEFAULT 0,
  `const_kvarh_fp` DOUBLE NOT NULL DEFAULT 0,
  `const_kvarh_p` DOUBLE NOT NULL DEFAULT 0,
  `const_kw` DOUBLE NOT NULL DEFAULT 0,
  `const_kw_fp` DOUBLE NOT NULL DEFAULT 0,
  `const_kw_p` DOUBLE NOT NULL DEFAULT 0,
  `const_kwh` DOUBLE NOT NULL DEFAULT 0,
  `const_kwh_fp` DOUBLE NOT NULL DEFAULT 0,
  `const_kwh_p` DOUBLE NOT NULL DEFAULT 0,
  `ultima_leitura_kwh` INT NOT NULL DEFAULT 0,
  `ultima_leitura_kwh_fora_ponta` INT NOT NULL DEFAULT 0,
  `ultima_leitura_kwh_intermediaria` INT NOT NULL DEFAULT 0,
  `ultima_leitura_kwh_ponta` INT NOT NULL DEFAULT 0,
  `observacoes` TEXT,
  `observacoes_rtf` MEDIUMTEXT,
  `id_usuario` INT,
  `data_hora_usuario` DATETIME
);

CREATE TABLE IF NOT EXISTS `uc` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_medidor` INT,
  `zlc` VARCHAR(11),
  `nome` VARCHAR(255),
  `rota` INT,
  `sequencia` INT,
  `grupo` VARCHAR(10),
  `id_classe` INT,
  `descricao_classe` VARCHAR(100),
  `endereco` VARCHAR(255),
  `numero` VARCHAR(20),
  `cep` VARCHAR(9),
  `complemento` VARCHAR(100),
  `bairro` VARCHAR(100),
  `distrito` VARCHAR(100),
  `cidade` VARCHAR(100),
  `uf` CHAR(2),
  `situacao` CHAR(1),
  `tipo_fase` VARCHAR(10)
);

CREATE TABLE IF NOT EXISTS `consumidor_lt` (
  `CONTA` VARCHAR(20),
  `NOX` DOUBLE,
  `NOY` DOUBLE,
  `BITOLA_RS` VARCHAR(20),
  `MATERIAL_RS` VARCHAR(20),
  `ISOLACAO_RS` VARCHAR(20),
  `FORMACAO_RS` VARCHAR(20),
  `ESTRUTURA_RS` VARCHAR(20),
  `FASES_RS` VARCHAR(10),
  `COMPRIMENTO_RS` DOUBLE
);

CREATE TABLE IF NOT EXISTS `prodist_cabo_bitola` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `id_gis` VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS `prodist_cabo_material` LIKE `prodist_cabo_bitola`;
CREATE TABLE IF NOT EXISTS `prodist_cabo_isolacao` LIKE `prodist_cabo_bitola`;
CREATE TABLE IF NOT EXISTS `prodist_cabo_formacao` LIKE `prodist_cabo_bitola`;
CREATE TABLE IF NOT EXISTS `prodist_cabo_geometria` LIKE `prodist_cabo_bitola`;

INSERT IGNORE INTO `empresa` (`id_empresa`, `sigla`) VALUES (1, 'MED');
