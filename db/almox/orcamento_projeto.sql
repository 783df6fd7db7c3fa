-- Projects (budgets) that service orders are sent to, and the notes of their progress.
CREATE TABLE IF NOT EXISTS `orcamento_projeto` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `protocolo_sub` INT NOT NULL DEFAULT 0,
  `beneficiado` VARCHAR(150) NULL,
  `descricao` TEXT NULL,
  `descricao_motivo` VARCHAR(255) NULL,
  `descricao_obra` VARCHAR(255) NULL,
  `descricao_sistema` VARCHAR(255) NULL,
  `descricao_modulo` VARCHAR(255) NULL,
  `descricao_rede` VARCHAR(255) NULL,
  `status` VARCHAR(2) NOT NULL DEFAULT 'PE',
  `data_inicio` DATE NULL,
  `data_limite` DATE NULL,
  `data_conclusao` DATE NULL,
  `data_cancelamento` DATE NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `nome_usuario` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
CREATE TABLE IF NOT EXISTS `orcamento_proj_obs` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_projeto` INT NOT NULL DEFAULT 0,
  `data` DATETIME NULL,
  `observacao` TEXT NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `descricao_usuario` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
