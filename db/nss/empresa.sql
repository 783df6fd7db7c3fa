-- The company of this database (one row), read by BuscarDadosEmpresa and the reports.
CREATE TABLE IF NOT EXISTS `empresa` (
  `id_empresa` INT NOT NULL,
  `cidade` VARCHAR(60) NOT NULL DEFAULT '',
  `cod_cidade` VARCHAR(10) NOT NULL DEFAULT '',
  `fone` VARCHAR(20) NOT NULL DEFAULT '',
  `logotipo` BLOB NULL,
  `razao_social` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id_empresa`)
);
INSERT IGNORE INTO `empresa` (`id_empresa`) VALUES (1);
