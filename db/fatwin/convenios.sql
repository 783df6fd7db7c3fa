-- Agreements (convênios) charged on the unit's bills in the billing database.
CREATE TABLE IF NOT EXISTS `convenios` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `zona` VARCHAR(3) NULL,
  `livro` VARCHAR(2) NULL,
  `conta` VARCHAR(6) NULL,
  `cons_id` BIGINT NULL DEFAULT 0,
  `unid_id` BIGINT NULL DEFAULT 0,
  `convenio` VARCHAR(20) NULL,
  `valor` DECIMAL(14,2) NULL DEFAULT 0,
  `dt_ini` DATE NULL,
  `dt_fim` DATE NULL,
  `ref` VARCHAR(20) NULL,
  `sit` VARCHAR(20) NULL,
  `dt_cadastro` DATE NULL,
  PRIMARY KEY (`id`)
);
