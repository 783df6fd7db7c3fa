-- Tariff classes of the units (uc.id_classe_tarifaria), named on the inspection report (TOI).
CREATE TABLE IF NOT EXISTS `tarifa_classe` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao_classe` VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
