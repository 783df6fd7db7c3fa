-- Items of a load survey; id is the survey (carga.id).
CREATE TABLE IF NOT EXISTS `carga_det` (
  `sequencia_det` INT NOT NULL AUTO_INCREMENT,
  `id` BIGINT NULL DEFAULT 0,
  `id_equipamento` BIGINT NULL DEFAULT 0,
  `descricao` VARCHAR(150) NULL,
  `quantidade` BIGINT NULL DEFAULT 0,
  `potencia_unitario` DECIMAL(14,2) NULL DEFAULT 0,
  `potencia_total` DECIMAL(14,2) NULL DEFAULT 0,
  PRIMARY KEY (`sequencia_det`)
);
