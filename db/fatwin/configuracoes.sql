CREATE TABLE IF NOT EXISTS `configuracoes` (
  `nome` VARCHAR(100) NOT NULL PRIMARY KEY,
  `valor` TEXT NULL
);
-- The open billing month (MM/yyyy), read by the second copy of an invoice and the installment agreement.
INSERT IGNORE INTO `configuracoes` (`nome`, `valor`) VALUES ('mes.ano.faturamento', '12/2026');
