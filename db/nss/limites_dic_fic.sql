-- Yearly DIC, FIC and DMIC limits of each electrical set (fatwin conjunto).
CREATE TABLE IF NOT EXISTS `limites_dic_fic` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_conjunto` INT NOT NULL DEFAULT 0,
  `descricao_conjunto` VARCHAR(150) NULL,
  `ano` INT NOT NULL,
  `dic` DECIMAL(10,2) NOT NULL DEFAULT 0,
  `fic` DECIMAL(10,2) NOT NULL DEFAULT 0,
  `dmic` DECIMAL(10,2) NULL,
  PRIMARY KEY (`id`)
);
