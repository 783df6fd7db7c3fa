-- Service branches (ramais).
CREATE TABLE IF NOT EXISTS `ramal` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  `situacao` VARCHAR(150) NULL,
  `data_desativacao` DATETIME NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  `fase_a` TINYINT NULL DEFAULT 0,
  `fase_b` TINYINT NULL DEFAULT 0,
  `fase_c` TINYINT NULL DEFAULT 0,
  `fase_n` TINYINT NULL DEFAULT 0,
  `tipo_ligacao` VARCHAR(1) NULL,
  `id_almox` BIGINT NULL DEFAULT 0,
  `descricao_almox` VARCHAR(150) NULL,
  `descricao_formacao` VARCHAR(150) NULL,
  `ativo` TINYINT NOT NULL DEFAULT 1,
  PRIMARY KEY (`id`)
);
