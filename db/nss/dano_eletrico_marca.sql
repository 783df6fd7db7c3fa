-- Brands of the equipment a damage claim lists.
CREATE TABLE IF NOT EXISTS `dano_eletrico_marca` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(100) NOT NULL
);
