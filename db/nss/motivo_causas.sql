-- Cause reasons that the service-order conclusion records (os_motivo_causas).
CREATE TABLE IF NOT EXISTS `motivo_causas` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
