-- Field teams and their staff, chosen when a service order is scheduled.
CREATE TABLE IF NOT EXISTS `equipe` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
CREATE TABLE IF NOT EXISTS `equipe_det` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_equipe` INT NOT NULL DEFAULT 0,
  `id_colaborador` INT NOT NULL DEFAULT 0,
  `nome` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
