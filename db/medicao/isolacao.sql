-- Insulation kinds of the service branches.
CREATE TABLE IF NOT EXISTS `isolacao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
