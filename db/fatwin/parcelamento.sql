-- Installments as the billing database charges them on the bills (flg X settled by hand, P paid on a bill).
CREATE TABLE IF NOT EXISTS `parcelamento` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_parcela` VARCHAR(20) NULL,
  `numero_parcela` INT NULL,
  `unid_id` BIGINT NULL,
  `cons_id` BIGINT NULL,
  `zona` VARCHAR(3) NULL,
  `livro` VARCHAR(2) NULL,
  `conta` VARCHAR(6) NULL,
  `valor` DECIMAL(14,2) NULL DEFAULT 0,
  `anomes_fat` VARCHAR(6) NULL,
  `flg` VARCHAR(1) NOT NULL DEFAULT '',
  `codigo` VARCHAR(20) NULL,
  `data_referencia` DATE NULL,
  `dt_cadastro` DATE NULL,
  `referencia` VARCHAR(10) NULL,
  PRIMARY KEY (`id`)
);
