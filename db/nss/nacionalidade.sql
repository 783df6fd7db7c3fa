-- Nationalities of the consumers.
CREATE TABLE IF NOT EXISTS `nacionalidade` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(60) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
