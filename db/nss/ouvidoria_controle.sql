-- Movements of an ombudsman complaint (type from ouvidoria_controle_tipos).
CREATE TABLE IF NOT EXISTS `ouvidoria_controle` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_ouvidoria` BIGINT NULL DEFAULT 0,
  `id_ouvidoria_controle_tipos` BIGINT NULL DEFAULT 0,
  `descricao_ouvidoria_controle_tipos` VARCHAR(150) NULL,
  `data_movimento` DATETIME NULL,
  `motivo` TEXT NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `nome_usuario` VARCHAR(150) NULL,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`),
  KEY `id_ouvidoria` (`id_ouvidoria`)
);
