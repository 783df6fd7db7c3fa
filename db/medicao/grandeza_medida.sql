-- Quantities measured by the meters.
CREATE TABLE IF NOT EXISTS `grandeza_medida` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
