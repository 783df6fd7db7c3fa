CREATE TABLE IF NOT EXISTS `configuracoes` (
  `nome` VARCHAR(100) NOT NULL PRIMARY KEY,
  `valor` TEXT NULL,
  `descricao` VARCHAR(255) NULL
);
