-- Transformers.
CREATE TABLE IF NOT EXISTS `transformador` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  `numero` VARCHAR(150) NULL,
  `potencia` DECIMAL(14,2) NULL DEFAULT 0,
  `situacao` VARCHAR(150) NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
