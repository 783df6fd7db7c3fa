-- Staff who carried out a concluded service order (os.id/os.id_sub).
CREATE TABLE IF NOT EXISTS `os_conclusao_colaborador` (
  `sequencia` INT NOT NULL AUTO_INCREMENT,
  `id` BIGINT NOT NULL DEFAULT 0,
  `id_sub` INT NOT NULL DEFAULT 0,
  `id_colaborador` INT NOT NULL DEFAULT 0,
  `nome` VARCHAR(150) NULL,
  PRIMARY KEY (`sequencia`),
  KEY `id_id_sub` (`id`, `id_sub`)
);
