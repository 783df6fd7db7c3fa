-- Kinds of customer service.
CREATE TABLE IF NOT EXISTS `tipo_atendimento` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
