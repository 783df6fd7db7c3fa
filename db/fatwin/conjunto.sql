-- Electrical sets (conjuntos) of the billing database.
CREATE TABLE IF NOT EXISTS `conjunto` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `codigo` VARCHAR(150) NULL,
  `descricao` VARCHAR(150) NULL,
  `id_conjunto` BIGINT NULL DEFAULT 0,
  `nome` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
