-- Indicator codes of the Anexo III XML (frmRelatorioAnexo3QualidadeAtendimento): for a line (id_anexoiii) of a
-- model, the regulator's code (id_sigla) and the report column (id_coluna) it takes its value from.
CREATE TABLE IF NOT EXISTS `anexoiii_xml` (
  `id_anexoiii_cod_xml` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `id_modelo` INT NOT NULL DEFAULT 414,
  `id_anexoiii` INT NOT NULL DEFAULT 0,
  `id_sigla` VARCHAR(20) NOT NULL DEFAULT '',
  `id_coluna` VARCHAR(30) NOT NULL DEFAULT ''
);
