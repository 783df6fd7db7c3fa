-- Vehicle movements (dispatches) and the service orders each one attends.
CREATE TABLE IF NOT EXISTS `movto_veiculo` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_veiculo` INT NOT NULL DEFAULT 0,
  `descricao_veiculo` VARCHAR(100) NULL,
  `indicativo` VARCHAR(20) NULL,
  `id_colaborador` INT NOT NULL DEFAULT 0,
  `nome_colaborador` VARCHAR(150) NULL,
  `hora_saida` DATETIME NULL,
  `hora_chegada` DATETIME NULL,
  `km_saida` DOUBLE NULL,
  `km_chegada` DOUBLE NULL,
  `observacao` TEXT NULL,
  `data_atend_desalocacao` DATETIME NULL,
  `data_cancelamento` DATETIME NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
CREATE TABLE IF NOT EXISTS `movto_veiculo_os` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_movto_veiculo` INT NOT NULL DEFAULT 0,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `sub_protocolo` INT NOT NULL DEFAULT 0,
  `id_ordem` INT NULL,
  `ordem` INT NULL,
  `subordem` INT NULL,
  PRIMARY KEY (`id`),
  KEY `protocolo` (`protocolo`, `sub_protocolo`)
);
