CREATE TABLE IF NOT EXISTS `uc_auditoria` (
  `id_auditoria` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `tipo_auditoria` CHAR(1) NOT NULL,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `sub_protocolo` INT NOT NULL DEFAULT 0,
  `id_class_comercial` VARCHAR(20) NULL,
  `observacao_auditoria` TEXT NULL,
  `id_usuario_auditoria` INT NOT NULL DEFAULT 0,
  `data_hora_auditoria` DATETIME NOT NULL,
  `id` INT NOT NULL,
  `id_consumidor` INT NULL,
  `situacao` CHAR(1) NULL,
  `id_ramal` INT NULL,
  `id_medidor` INT NULL,
  `numero_medidor` VARCHAR(30) NULL,
  `dia_vencimento` INT NULL,
  `data_desligamento` DATE NULL,
  `data_corte` DATE NULL
);
