-- Closing texts of ombudsman complaints.
CREATE TABLE IF NOT EXISTS `ouvidoria_conclusao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_ouvidoria` BIGINT NULL DEFAULT 0,
  `data_movimento` DATETIME NULL,
  `conclusao` MEDIUMTEXT NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `nome_usuario` VARCHAR(150) NULL,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`),
  KEY `id_ouvidoria` (`id_ouvidoria`)
);
