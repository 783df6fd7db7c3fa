-- A unit's agreements, fees, sundry charges and refunds (frmConveniosTaxasDiversos), each with a
-- billing code (fatwin codigos.num) whose prefix names its kind; situacao Novo, Removido or Cancelado.
CREATE TABLE IF NOT EXISTS `convenios_taxas_diversos` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_consumidor` BIGINT NULL DEFAULT 0,
  `id_uc` BIGINT NULL DEFAULT 0,
  `id_codigo` VARCHAR(20) NULL,
  `descricao` VARCHAR(150) NULL,
  `referencia` VARCHAR(150) NULL,
  `valor` DECIMAL(14,2) NULL DEFAULT 0,
  `data_inicio` DATE NULL,
  `data_termino` DATE NULL,
  `situacao` VARCHAR(20) NULL DEFAULT 'Novo',
  `id_class_comercial` VARCHAR(20) NULL,
  `protocolo` BIGINT NULL DEFAULT 0,
  `sub_protocolo` INT NULL DEFAULT 0,
  `id_usuario` INT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`),
  KEY `id_uc` (`id_uc`)
);
