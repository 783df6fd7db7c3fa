-- Supply-voltage ranges listed by the voltage report (frmReclamacaoTensaoFornecLaudo): a range with
-- minimo and maximo, or only one of them ("Acima de" / "Abaixo de").
CREATE TABLE IF NOT EXISTS `laudo_tensao_padrao` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(60) NOT NULL,
  `minimo` DOUBLE NOT NULL DEFAULT 0,
  `maximo` DOUBLE NOT NULL DEFAULT 0,
  `leitura` DOUBLE NULL,
  `eficiencia` DOUBLE NULL
);
INSERT IGNORE INTO `laudo_tensao_padrao` (`id`, `descricao`, `minimo`, `maximo`) VALUES
  (1, 'Adequada', 117, 133), (2, 'Precária', 110, 117), (3, 'Precária', 133, 135), (4, 'Crítica', 0, 110), (5, 'Crítica', 135, 0);
