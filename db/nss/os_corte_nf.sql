-- The overdue invoices behind a suspension order (corte), printed on its notice.
CREATE TABLE IF NOT EXISTS `os_corte_nf` (
  `sequencia` INT NOT NULL AUTO_INCREMENT,
  `id` BIGINT NOT NULL DEFAULT 0,
  `id_sub` INT NOT NULL DEFAULT 0,
  `id_uc` INT NOT NULL DEFAULT 0,
  `numero_nf` VARCHAR(20) NULL,
  `mesano` VARCHAR(7) NULL,
  `datavenc` DATE NULL,
  `valor` DECIMAL(12,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (`sequencia`),
  KEY `id` (`id`, `id_sub`)
);
