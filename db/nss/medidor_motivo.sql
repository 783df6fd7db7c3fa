-- Reasons offered by the meter service screen, by kind (tipo): Verificação de Leitura, Aferição, Troca.
CREATE TABLE IF NOT EXISTS `medidor_motivo` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  `tipo` VARCHAR(30) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
