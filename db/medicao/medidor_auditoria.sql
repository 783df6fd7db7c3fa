CREATE TABLE IF NOT EXISTS `medidor_auditoria` (
  `id_auditoria` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `tipo_auditoria` CHAR(1) NOT NULL,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `sub_protocolo` INT NOT NULL DEFAULT 0,
  `id_class_comercial` VARCHAR(20) NULL,
  `observacao_auditoria` TEXT NULL,
  `id_usuario_auditoria` INT NOT NULL DEFAULT 0,
  `data_hora_auditoria` DATETIME NOT NULL,
  `id` INT NOT NULL,
  `situacao` CHAR(1) NULL
);
