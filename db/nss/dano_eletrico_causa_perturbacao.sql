-- Disturbance causes of the electrical damage analyses.
CREATE TABLE IF NOT EXISTS `dano_eletrico_causa_perturbacao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
