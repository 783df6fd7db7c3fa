-- Reasons an electrical damage claim is refused.
CREATE TABLE IF NOT EXISTS `dano_eletrico_motivo_indeferimento` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(250) NOT NULL
);
