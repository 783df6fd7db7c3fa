-- Technical inspection of a service order's unit, one per order.
CREATE TABLE IF NOT EXISTS `os_inspecao_tecnica` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `sub_protocolo` INT NOT NULL DEFAULT 0,
  `id_uc` INT NOT NULL DEFAULT 0,
  `data_inspecao` DATETIME NULL,
  `tecnico` VARCHAR(150) NULL,
  `situacao` VARCHAR(20) NULL,
  `observacao` TEXT NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`),
  UNIQUE KEY `protocolo` (`protocolo`, `sub_protocolo`)
);
