-- What was done to an installment (settled, reversed), by whom and when (frmBaixa_Parcela, frmBaixaParcelamento).
CREATE TABLE IF NOT EXISTS `log_parcelamento_det` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_parcela` VARCHAR(20) NULL,
  `numero_parcela` INT NULL,
  `acao` TEXT NULL,
  `data_hora` TIMESTAMP NOT NULL DEFAULT CURRENT_TIMESTAMP,
  PRIMARY KEY (`id`)
);
