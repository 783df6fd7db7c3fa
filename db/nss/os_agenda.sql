-- Scheduling of a service order, with its team, staff, vehicles and notes.
CREATE TABLE IF NOT EXISTS `os_agenda` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `sub_protocolo` INT NOT NULL DEFAULT 0,
  `data_hora` DATETIME NULL,
  `tempo` DOUBLE NOT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
CREATE TABLE IF NOT EXISTS `os_agenda_equipe` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_os_agenda` INT NOT NULL DEFAULT 0,
  `id_equipe` INT NOT NULL DEFAULT 0,
  `descricao_equipe` VARCHAR(100) NULL,
  `id_colaborador` INT NOT NULL DEFAULT 0,
  `nome_colaborador` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
CREATE TABLE IF NOT EXISTS `os_agenda_veiculo` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_os_agenda` INT NOT NULL DEFAULT 0,
  `id_veiculo` INT NOT NULL DEFAULT 0,
  `descricao` VARCHAR(100) NULL,
  `placa` VARCHAR(10) NULL,
  `indicativo` VARCHAR(20) NULL,
  PRIMARY KEY (`id`)
);
