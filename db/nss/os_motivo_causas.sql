-- Sub-cause (motivo_causas) given at the conclusion of a switching order (os.id/os.id_sub).
CREATE TABLE IF NOT EXISTS `os_motivo_causas` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `sub_protocolo` INT NOT NULL DEFAULT 0,
  `id_motivo` INT NOT NULL DEFAULT 0,
  `descricao_motivo` VARCHAR(150) NULL,
  PRIMARY KEY (`id`),
  KEY `protocolo` (`protocolo`, `sub_protocolo`)
);
