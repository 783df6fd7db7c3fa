-- Installments billed on the unit's invoices (one row per installment of an os_parcela).
CREATE TABLE IF NOT EXISTS `parcelamento` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_parcela` BIGINT NULL DEFAULT 0,
  `numero_parcela` BIGINT NULL DEFAULT 0,
  `unid_id` BIGINT NULL DEFAULT 0,
  `cons_id` BIGINT NULL DEFAULT 0,
  `zona` VARCHAR(3) NULL,
  `livro` VARCHAR(2) NULL,
  `conta` VARCHAR(6) NULL,
  `codigo` VARCHAR(20) NULL,
  `valor` DECIMAL(14,2) NULL DEFAULT 0,
  `data_referencia` DATE NULL,
  `dt_cadastro` DATE NULL,
  `referencia` VARCHAR(10) NULL,
  `anomes_fat` VARCHAR(7) NULL,
  `flg` VARCHAR(1) NULL,
  PRIMARY KEY (`id`)
);
