-- Regionals (companies) chosen by frmSelecionarRegional, each with the names of its databases.
CREATE TABLE IF NOT EXISTS `regional` (
  `id_empresa` INT NOT NULL,
  `nome` VARCHAR(60) NOT NULL,
  `bd_nss` VARCHAR(64) NOT NULL DEFAULT 'nss',
  `bd_fatwin` VARCHAR(64) NOT NULL DEFAULT 'fatwin',
  `bd_medicao` VARCHAR(64) NOT NULL DEFAULT 'medicao',
  `bd_veiculos` VARCHAR(64) NOT NULL DEFAULT 'veiculos',
  `bd_faturamento` VARCHAR(64) NOT NULL DEFAULT 'fatwin',
  `bd_fatd` VARCHAR(64) NOT NULL DEFAULT 'nss',
  `bd_almox` VARCHAR(64) NOT NULL DEFAULT 'almox',
  `bd_vida` VARCHAR(64) NOT NULL DEFAULT 'vida',
  PRIMARY KEY (`id_empresa`)
);
INSERT IGNORE INTO `regional` (`id_empresa`, `nome`) VALUES (1, 'MelreLia');
