-- Notes on a scheduled service order.
CREATE TABLE IF NOT EXISTS `os_agenda_notas` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NULL DEFAULT 0,
  `sub_protocolo` BIGINT NULL DEFAULT 0,
  `data` DATETIME NULL,
  `nota` VARCHAR(150) NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  `id_os_agenda` INT NOT NULL DEFAULT 0,
  `data_hora` DATETIME NULL,
  `descricao` VARCHAR(255) NULL,
  PRIMARY KEY (`id`)
);
