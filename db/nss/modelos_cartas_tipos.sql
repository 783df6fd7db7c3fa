-- Kinds of letter models (the ombudsman's reply letters list the kinds named Ouvidoria).
CREATE TABLE IF NOT EXISTS `modelos_cartas_tipos` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
INSERT IGNORE INTO `modelos_cartas_tipos` (`id`, `descricao`) VALUES (1, 'Ouvidoria');
