-- Service-order reproval reasons; the conclusion lists the active ones.
CREATE TABLE IF NOT EXISTS `motivo_reprovacao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  PRIMARY KEY (`id`)
);
