-- Meters installed (quantidade 1) and removed (-1) by service orders (os.id/os.id_sub).
CREATE TABLE IF NOT EXISTS `rel_medidores` (
  `sequencia` INT NOT NULL AUTO_INCREMENT,
  `id` BIGINT NOT NULL DEFAULT 0,
  `id_sub` INT NOT NULL DEFAULT 0,
  `id_medidor` BIGINT NOT NULL DEFAULT 0,
  `id_uc` BIGINT NOT NULL DEFAULT 0,
  `id_consumidor` BIGINT NOT NULL DEFAULT 0,
  `quantidade` INT NOT NULL DEFAULT 0,
  `tipo_fase` VARCHAR(150) NULL,
  `tipo_medidor` VARCHAR(150) NULL,
  `id_class_comercial` VARCHAR(20) NULL,
  `descr_class_comercial` VARCHAR(150) NULL,
  `ti` VARCHAR(20) NULL,
  `data` DATETIME NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`sequencia`)
);
