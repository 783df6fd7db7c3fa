-- Installment agreements (parcelamentos), one a service order.
CREATE TABLE IF NOT EXISTS `os_parcela` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NULL DEFAULT 0,
  `sub_protocolo` BIGINT NULL DEFAULT 0,
  `id_uc` BIGINT NULL DEFAULT 0,
  `nome` VARCHAR(150) NULL,
  `zlc` VARCHAR(150) NULL,
  `tipo_parcela` VARCHAR(150) NULL,
  `numero_cartao` VARCHAR(150) NULL,
  `titular_cartao` VARCHAR(150) NULL,
  `quantidade_parcelas` BIGINT NULL DEFAULT 0,
  `valor_entrada` DECIMAL(14,2) NULL DEFAULT 0,
  `valor_parcelado` DECIMAL(14,2) NULL DEFAULT 0,
  `valor_total_divida` DECIMAL(14,2) NULL DEFAULT 0,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  `img_ctrl` BLOB NULL,
  PRIMARY KEY (`id`)
);
