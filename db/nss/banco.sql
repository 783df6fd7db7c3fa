-- Banks, listed by the bank report, the installment screens and modFatwin.CarregaBanco.
CREATE TABLE IF NOT EXISTS `banco` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  `codigo_febraban` VARCHAR(10) NULL,
  PRIMARY KEY (`id`)
);
