-- Installation places of the meters.
CREATE TABLE IF NOT EXISTS `local_instalacao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
