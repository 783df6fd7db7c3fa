-- Forwardings of an ombudsman complaint to a sector's user, hung on a movement (ouvidoria_controle).
CREATE TABLE IF NOT EXISTS `ouvidoria_encaminhamento` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_ouvidoria_controle` BIGINT NULL DEFAULT 0,
  `id_ouvidoria_controle_ouvidoria` BIGINT NULL DEFAULT 0,
  `id_ouvidoria_setor` BIGINT NULL DEFAULT 0,
  `descricao_ouvidoria_setor` VARCHAR(150) NULL,
  `id_ouvidoria_usuario` BIGINT NULL DEFAULT 0,
  `descricao_ouvidoria_usuario` VARCHAR(150) NULL,
  `observacao` TEXT NULL,
  `data_inicio` DATETIME NULL,
  `data_limite` DATETIME NULL,
  `data_termino` DATETIME NULL,
  `data_notificacao` DATETIME NULL,
  `quantidade_notificacao` INT NOT NULL DEFAULT 0,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `nome_usuario` VARCHAR(150) NULL,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`),
  KEY `id_ouvidoria_controle` (`id_ouvidoria_controle`)
);
