-- Situations of meters, branches and transformers: the code (sigla) written in their situacao
-- column (V vacant, I installed, D disconnected, ...) and its description.
CREATE TABLE IF NOT EXISTS `situacao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `sigla` VARCHAR(5) NOT NULL,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
