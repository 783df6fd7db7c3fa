-- Service order cancellations.
CREATE TABLE IF NOT EXISTS `os_cancelamento` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NULL DEFAULT 0,
  `sub_protocolo` BIGINT NULL DEFAULT 0,
  `motivo` TEXT NULL,
  `solicitante` VARCHAR(150) NULL,
  `data_hora` DATETIME NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
