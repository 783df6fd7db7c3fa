-- Groupings that consumer units belong to (uc.id_agrupamento).
CREATE TABLE IF NOT EXISTS `agrupamento` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
