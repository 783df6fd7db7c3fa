-- Reasons for reproving an inspection (Cadastro de Motivos de Reprovação de OS).
CREATE TABLE IF NOT EXISTS `motivo_reprovacao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  `ativo` TINYINT NOT NULL DEFAULT 1,
  PRIMARY KEY (`id`)
);
