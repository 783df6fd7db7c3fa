-- Yearly DEC and FEC limits of each electrical set (fatwin conjunto).
CREATE TABLE IF NOT EXISTS `limites_dec_fec` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_conjunto` INT NOT NULL DEFAULT 0,
  `descricao_conjunto` VARCHAR(150) NULL,
  `ano` INT NOT NULL,
  `dec` DECIMAL(10,2) NOT NULL DEFAULT 0,
  `fec` DECIMAL(10,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
