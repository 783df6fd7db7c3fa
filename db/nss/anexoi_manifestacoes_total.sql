-- Anexo I totals of the other manifestations ('10' information, '40' ...) by month (frmRelatorioAnexo1Reclamacao).
CREATE TABLE IF NOT EXISTS `anexoi_manifestacoes_total` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `ano_mes` INT NOT NULL DEFAULT 0,
  `id_classificacao_comercial` VARCHAR(10) NOT NULL DEFAULT '',
  `ds_classificacao_comercial` VARCHAR(255) NOT NULL DEFAULT '',
  `recebida` INT NOT NULL DEFAULT 0,
  `encerrada` INT NOT NULL DEFAULT 0,
  `prazo_medio` DOUBLE(14,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (`id`, `ano_mes`)
);
