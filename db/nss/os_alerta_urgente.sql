-- Vital-consumer alerts acknowledged on the service-order screen.
CREATE TABLE IF NOT EXISTS `os_alerta_urgente` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `data_hora` DATETIME NULL,
  `descricao` TEXT NULL,
  PRIMARY KEY (`id`)
);
