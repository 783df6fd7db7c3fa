-- Families of the equipment an electrical damage claim lists (the claim screen's family tree).
CREATE TABLE IF NOT EXISTS `dano_eletrico_familia` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(100) NOT NULL
);
