-- Sectors that ombudsman complaints are forwarded to.
CREATE TABLE IF NOT EXISTS `ouvidoria_setor` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
