-- Reasons (motivo_reprovacao) ticked when an inspection order (os.id/os.id_sub) is reproved.
CREATE TABLE IF NOT EXISTS `os_reprovacao_motivo` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `sub_protocolo` INT NOT NULL DEFAULT 0,
  `id_motivo` INT NOT NULL DEFAULT 0,
  `descricao_motivo` VARCHAR(150) NULL,
  PRIMARY KEY (`id`),
  KEY `protocolo` (`protocolo`, `sub_protocolo`)
);
