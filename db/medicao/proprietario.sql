-- Owners of the metering equipment.
CREATE TABLE IF NOT EXISTS `proprietario` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
