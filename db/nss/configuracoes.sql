CREATE TABLE IF NOT EXISTS `configuracoes` (
  `nome` VARCHAR(100) NOT NULL PRIMARY KEY,
  `valor` TEXT NULL,
  `descricao` VARCHAR(255) NULL
);
-- The billing database the invoice screens read (its name) and whether the billing integration is on.
INSERT IGNORE INTO `configuracoes` (`nome`, `valor`) VALUES ('integracao.bd.fatwin', 'fatwin'), ('bd.utilizar.fatwin', 'S');
