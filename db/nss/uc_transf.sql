-- Ownership transfers of units: the protocol, the unit and its new holder.
CREATE TABLE IF NOT EXISTS `uc_transf` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NULL DEFAULT 0,
  `id_uc` BIGINT NULL DEFAULT 0,
  `nome` VARCHAR(150) NULL,
  `id_consumidor` BIGINT NULL DEFAULT 0,
  `tipo_reg` CHAR(1) NULL,
  PRIMARY KEY (`id`)
);
