-- Invoices (fatwin nf numnf/mesano) of a unit gathered into an installment agreement (os_parcela).
CREATE TABLE IF NOT EXISTS `os_parcela_nf` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_parcela` BIGINT NOT NULL DEFAULT 0,
  `id_uc` BIGINT NOT NULL DEFAULT 0,
  `numero_nf` BIGINT NOT NULL DEFAULT 0,
  `mesano` VARCHAR(7) NULL,
  `valor` DECIMAL(14,2) NULL DEFAULT 0,
  `data_pagamento` DATE NULL,
  `id_banco` INT NOT NULL DEFAULT 0,
  `descricao_banco` VARCHAR(150) NULL,
  PRIMARY KEY (`id`),
  KEY `id_parcela` (`id_parcela`)
);
