-- The level-one service order (os.sequencia_os) an ombudsman complaint refers to.
CREATE TABLE IF NOT EXISTS `ouvidoria_os` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_ouvidoria` BIGINT NULL DEFAULT 0,
  `os_sequencia` BIGINT NULL DEFAULT 0,
  `os_protocolo` BIGINT NULL DEFAULT 0,
  `os_protocolo_sub` BIGINT NULL DEFAULT 0,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `nome_usuario` VARCHAR(150) NULL,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`),
  KEY `id_ouvidoria` (`id_ouvidoria`)
);
