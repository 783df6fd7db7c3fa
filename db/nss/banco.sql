-- Banks, listed by the bank report, the installment screens and modFatwin.CarregaBanco;
-- baixa_parcelamento marks those in which an installment can be settled (frmBaixa_Parcela);
-- id_fatwin is the bank's code in the billing database (the installment conclusion names it).
CREATE TABLE IF NOT EXISTS `banco` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  `codigo_febraban` VARCHAR(10) NULL,
  `id_fatwin` INT NULL,
  `baixa_parcelamento` TINYINT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
