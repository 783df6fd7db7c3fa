-- Types of the equipment an electrical damage claim lists.
CREATE TABLE IF NOT EXISTS `dano_eletrico_tipo` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(100) NOT NULL
);
