-- Equipment of the load surveys: empresa = 1 lists it in every survey, 0 only in the surveys that use it.
CREATE TABLE IF NOT EXISTS `carga_equipamento` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  `potencia` DECIMAL(14,2) NULL DEFAULT 0,
  `empresa` TINYINT(1) NOT NULL DEFAULT 0,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
