-- Meter manufacturers.
CREATE TABLE IF NOT EXISTS `fabricante` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
