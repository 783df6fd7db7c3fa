-- Supply voltages.
CREATE TABLE IF NOT EXISTS `tensao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `tensao` VARCHAR(150) NULL,
  `descricao` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
