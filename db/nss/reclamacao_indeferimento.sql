-- The refusal reasons given to an electrical damage claim.
CREATE TABLE IF NOT EXISTS `reclamacao_indeferimento` (
  `protocolo` BIGINT NOT NULL,
  `sub_protocolo` INT NOT NULL,
  `id_motivo` INT NOT NULL,
  PRIMARY KEY (`protocolo`, `sub_protocolo`, `id_motivo`)
);
