-- Power ratings of the transformers.
CREATE TABLE IF NOT EXISTS `potencia` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
