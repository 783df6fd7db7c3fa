-- Readings of a supply-voltage report, one a voltage range (laudo_tensao_padrao).
CREATE TABLE IF NOT EXISTS `laudo_tensao_det` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `id_laudo` INT NOT NULL,
  `id_tipo_tensao` INT NOT NULL DEFAULT 0,
  `descricao` VARCHAR(60) NULL,
  `intervalo` VARCHAR(60) NULL,
  `leitura` DOUBLE NOT NULL DEFAULT 0,
  `eficiencia` DOUBLE NOT NULL DEFAULT 0,
  KEY `id_laudo` (`id_laudo`)
);
