-- Reasons offered by the load-change screen.
CREATE TABLE IF NOT EXISTS `carga_motivo` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
