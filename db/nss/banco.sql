-- Banks (Cadastro > Bancos); baixa_parcelamento marks those in which an installment can be paid.
CREATE TABLE IF NOT EXISTS `banco` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) NULL,
  `baixa_parcelamento` TINYINT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
