-- Service branches (ramais).
CREATE TABLE IF NOT EXISTS `ramal` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  `situacao` VARCHAR(150) NULL,
  `data_desativacao` DATETIME NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
