CREATE TABLE IF NOT EXISTS `configuracoes` (
  `nome` VARCHAR(100) NOT NULL PRIMARY KEY,
  `valor` TEXT NULL,
  `descricao` VARCHAR(255) NULL
);
INSERT IGNORE INTO `configuracoes` (`nome`, `valor`, `descricao`) VALUES
  ('integracao.bd.fatwin', 'fatwin', 'Banco de dados do faturamento'),
  ('parcelamento.Banco', '1', 'Banco das parcelas cobradas na fatura');
-- Whether the billing integration is on (the invoice screens charge the second copy and record it).
INSERT IGNORE INTO `configuracoes` (`nome`, `valor`) VALUES ('bd.utilizar.fatwin', 'S');
