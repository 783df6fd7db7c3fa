-- Load surveys of a unit (levantamento de carga).
CREATE TABLE IF NOT EXISTS `carga` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_uc` BIGINT NULL DEFAULT 0,
  `id_consumidor` BIGINT NULL DEFAULT 0,
  `id_reclamante` BIGINT NULL DEFAULT 0,
  `responsavel` VARCHAR(150) NULL,
  `data` DATETIME NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
