-- Equipment families of the electrical damage claims.
CREATE TABLE IF NOT EXISTS `dano_eletrico_equipamento_familia` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
