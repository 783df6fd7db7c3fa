-- Services of the electrical damage refunds.
CREATE TABLE IF NOT EXISTS `dano_eletrico_servicos` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  `valor` DECIMAL(14,2) NULL,
  PRIMARY KEY (`id`)
);
