-- Equipment a damage claim may list, by family, type and checking deadline.
CREATE TABLE IF NOT EXISTS `dano_eletrico_equipamento` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(100) NOT NULL,
  `id_familia` INT NOT NULL DEFAULT 0,
  `id_tipo` INT NOT NULL DEFAULT 0,
  `id_prazo` INT NOT NULL DEFAULT 0,
  KEY `id_familia` (`id_familia`)
);
