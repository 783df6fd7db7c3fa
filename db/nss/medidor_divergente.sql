-- Meter found at a unit that differs from its registered one (frmMedidorDivergente), one row a unit, protocol and sub-protocol.
CREATE TABLE IF NOT EXISTS `medidor_divergente` (
  `protocolo` BIGINT NULL DEFAULT 0,
  `sub_protocolo` INT NULL DEFAULT 0,
  `id_uc` BIGINT NULL DEFAULT 0,
  `id_medidor_atual` BIGINT NULL DEFAULT 0,
  `id_medidor_encontrado` BIGINT NULL DEFAULT 0,
  `id_medidor_novo` BIGINT NULL DEFAULT 0,
  `observacao` TEXT NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL
);
