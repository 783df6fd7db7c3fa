-- Group B units of the billing database, as the barcode slip names them (table unid plus the group).
CREATE TABLE IF NOT EXISTS `unidB` (
  `unid_id` BIGINT NOT NULL,
  `nome` VARCHAR(150) NULL,
  `end` VARCHAR(150) NULL,
  `cons_id` BIGINT NULL DEFAULT 0,
  PRIMARY KEY (`unid_id`)
);
