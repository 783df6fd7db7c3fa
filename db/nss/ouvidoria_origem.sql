-- Origins of an ombudsman complaint (frmReclamacaoOuvidoria's origin list).
CREATE TABLE IF NOT EXISTS `ouvidoria_origem` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
