-- Families of materials and services.
CREATE TABLE IF NOT EXISTS `familia` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
