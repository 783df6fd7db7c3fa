-- Meter calibration (aferição) recorded on a service order, one per order.
CREATE TABLE IF NOT EXISTS `os_afericao_medidor` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `sub_protocolo` INT NOT NULL DEFAULT 0,
  `id_uc` INT NOT NULL DEFAULT 0,
  `numero_medidor` VARCHAR(30) NULL,
  `data_afericao` DATETIME NULL,
  `leitura` DOUBLE NOT NULL DEFAULT 0,
  `erro_percentual` DOUBLE NOT NULL DEFAULT 0,
  `resultado` VARCHAR(20) NULL,
  `observacao` TEXT NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`),
  UNIQUE KEY `protocolo` (`protocolo`, `sub_protocolo`)
);
