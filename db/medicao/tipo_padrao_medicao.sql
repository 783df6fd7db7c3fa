-- Kinds of metering standard (padrão de medição).
CREATE TABLE IF NOT EXISTS `tipo_padrao_medicao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  `ativo` TINYINT NOT NULL DEFAULT 1,
  PRIMARY KEY (`id`)
);
