-- Reversals (estorno) and deletions of service orders, with their reason.
CREATE TABLE IF NOT EXISTS `os_estorno` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `sub_protocolo` INT NOT NULL DEFAULT 0,
  `evento` VARCHAR(20) NOT NULL DEFAULT '',
  `motivo` VARCHAR(255) NOT NULL DEFAULT '',
  `data_hora` DATETIME NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
