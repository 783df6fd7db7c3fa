-- Invoices (concorte numnf/mesano) that make up a suspension-for-debt order (os.id/os.id_sub).
CREATE TABLE IF NOT EXISTS `os_corte_nf` (
  `sequencia` INT NOT NULL AUTO_INCREMENT,
  `id` BIGINT NOT NULL DEFAULT 0,
  `id_sub` INT NOT NULL DEFAULT 0,
  `id_uc` BIGINT NOT NULL DEFAULT 0,
  `numero_nf` BIGINT NOT NULL DEFAULT 0,
  `mesano` VARCHAR(7) NULL,
  `datavenc` DATE NULL,
  `valor` DECIMAL(14,2) NULL DEFAULT 0,
  PRIMARY KEY (`sequencia`),
  KEY `id_id_sub` (`id`, `id_sub`)
);
