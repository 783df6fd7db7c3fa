-- Formations of the service branches (ramal.descricao_formacao).
CREATE TABLE IF NOT EXISTS `formacao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
