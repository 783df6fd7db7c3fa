-- Due days offered by the connection screens (modFatwin.CarregaDiaVencimento).
CREATE TABLE IF NOT EXISTS `dia_vencimento` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `dia` INT NOT NULL,
  PRIMARY KEY (`id`)
);
