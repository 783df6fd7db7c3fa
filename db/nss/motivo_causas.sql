-- Sub-causes of switching orders (Cadastro de Motivos de Causas).
CREATE TABLE IF NOT EXISTS `motivo_causas` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  `ativo` TINYINT NOT NULL DEFAULT 1,
  PRIMARY KEY (`id`)
);
