-- Fees charged to a unit (second copy of an invoice, services), billed in the window dt_ini..dt_fim;
-- sit '*' marks a fee whose consumer or unit the billing database does not know.
CREATE TABLE IF NOT EXISTS `taxas` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `zona` VARCHAR(3) NULL,
  `livro` VARCHAR(2) NULL,
  `conta` VARCHAR(6) NULL,
  `cons_id` BIGINT NULL DEFAULT 0,
  `unid_id` BIGINT NULL DEFAULT 0,
  `codigo` VARCHAR(20) NULL,
  `valor` DECIMAL(14,2) NULL DEFAULT 0,
  `dt_ini` DATE NULL,
  `dt_fim` DATE NULL,
  `ref` VARCHAR(7) NULL,
  `sit` VARCHAR(1) NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
