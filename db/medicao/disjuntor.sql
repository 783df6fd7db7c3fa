-- Circuit breakers (disjuntores) of a consumer unit's metering.
CREATE TABLE IF NOT EXISTS `disjuntor` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  `ativo` TINYINT NOT NULL DEFAULT 1,
  PRIMARY KEY (`id`)
);
