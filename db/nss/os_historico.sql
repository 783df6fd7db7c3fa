CREATE TABLE IF NOT EXISTS `os_historico` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `historico` TEXT NULL,
  `data` DATETIME NULL,
  `id_uc` INT NOT NULL DEFAULT 0,
  `id_consumidor` INT NOT NULL DEFAULT 0,
  `id_reclamante` INT NOT NULL DEFAULT 0,
  `id_atendimento` BIGINT NOT NULL DEFAULT 0,
  `id_sub` INT NOT NULL DEFAULT 0,
  `uc_nova_ligacao` INT NOT NULL DEFAULT 0,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  KEY `id_atendimento` (`id_atendimento`),
  KEY `id_uc` (`id_uc`)
);
