-- Deadlines for checking a damaged equipment: quantidade days, sigla DC (calendar) or DU (working).
CREATE TABLE IF NOT EXISTS `dano_eletrico_prazo` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(100) NOT NULL,
  `sigla` CHAR(2) NOT NULL DEFAULT 'DC',
  `quantidade` INT NOT NULL DEFAULT 0
);
INSERT IGNORE INTO `dano_eletrico_prazo` (`id`, `descricao`, `sigla`, `quantidade`) VALUES
  (1, 'Verificação de equipamento', 'DC', 10), (2, 'Alimentos perecíveis ou medicamentos', 'DU', 1);
