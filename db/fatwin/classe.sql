-- Tariff classes of the billing database.
CREATE TABLE IF NOT EXISTS `classe` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `codigo` VARCHAR(150) NULL,
  `descricao` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
