-- Consumers' financial participation in works (frmParticipacaoFinanceiraConsumidor); consumidor is nss consumidor.id.
CREATE TABLE IF NOT EXISTS `participacao_financeira` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `num_protocolo` VARCHAR(30) NULL,
  `num_orcamento` VARCHAR(30) NULL,
  `num_projeto` VARCHAR(30) NULL,
  `consumidor` INT NULL DEFAULT 0,
  `id_uc` INT NULL DEFAULT 0,
  `descricao` VARCHAR(150) NULL,
  `valor_total_orcado` DECIMAL(14,2) NULL DEFAULT 0,
  `valor_total_participacao` DECIMAL(14,2) NULL DEFAULT 0,
  `data_cadastro` DATETIME NULL,
  `id_usuario` INT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
