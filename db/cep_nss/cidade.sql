-- Cities of the address base (cep_nss), joined to the units by uc.id_cidade.
CREATE TABLE IF NOT EXISTS `cidade` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  `uf` VARCHAR(2) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
