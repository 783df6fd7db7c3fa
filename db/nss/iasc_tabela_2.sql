-- Intervals of the IASC spreadsheet (frmRelatorioAnexo3QualidadeAtendimento): each interval (id) and the Anexo III
-- line (ordem_a, model 414) whose orders it counts when anexo3 is set.
CREATE TABLE IF NOT EXISTS `iasc_tabela_2` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `ordem_a` INT NOT NULL DEFAULT 0,
  `anexo3` TINYINT NOT NULL DEFAULT 0
);
