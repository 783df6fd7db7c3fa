-- Disturbance analyses of an electrical damage claim over a period (frmDanoEletricoAnalisePerturbacaoPeriodo).
CREATE TABLE IF NOT EXISTS `analise_perturbacao` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `protocolo` BIGINT NOT NULL,
  `sub_protocolo` INT NOT NULL,
  `data` DATETIME NULL,
  `data_inicial` DATETIME NULL,
  `data_final` DATETIME NULL,
  `perturbacao` TEXT NULL,
  `id_causa` INT NOT NULL DEFAULT 0,
  `procedente` TINYINT NOT NULL DEFAULT 0,
  `id_usuario` INT NOT NULL DEFAULT 0,
  KEY `protocolo` (`protocolo`, `sub_protocolo`)
);
