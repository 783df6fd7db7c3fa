-- Anexo I totals by month and regulator classification (frmRelatorioAnexo1Reclamacao).
CREATE TABLE IF NOT EXISTS `anexoi_total` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `ano_mes` INT NOT NULL DEFAULT 0,
  `id_classificacao_comercial` VARCHAR(10) NOT NULL DEFAULT '',
  `ds_classificacao_comercial` VARCHAR(255) NOT NULL DEFAULT '',
  `recebida` INT NOT NULL DEFAULT 0,
  `procedente` INT NOT NULL DEFAULT 0,
  `improcedente` INT NOT NULL DEFAULT 0,
  `prazo_medio` DOUBLE(14,2) NOT NULL DEFAULT 0,
  `valor_der` DOUBLE(14,2) NOT NULL DEFAULT 0,
  `valor_fer` DOUBLE(14,2) NOT NULL DEFAULT 0,
  `quantidade_uc` INT NOT NULL DEFAULT 1,
  PRIMARY KEY (`id`, `ano_mes`)
);
