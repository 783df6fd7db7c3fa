-- Voltages of the meters (medidor.descricao_tensao).
CREATE TABLE IF NOT EXISTS `tensao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
