-- Currents of the meters.
CREATE TABLE IF NOT EXISTS `corrente` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
