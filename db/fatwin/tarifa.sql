-- Tariffs of the billing database: num is the tariff code (its first 8 characters, num_oito, the
-- class; the rest the band, in order), limitkwh the band's upper limit in kWh, valor the price per
-- MWh, datanova (dd/mm/yyyy) and referencia the date it applies from. CalcCM prices consumption by
-- these bands (Anexo III compensation).
CREATE TABLE IF NOT EXISTS `tarifa` (
  `num` VARCHAR(20) NOT NULL,
  `num_oito` VARCHAR(8) AS (LEFT(`num`, 8)) VIRTUAL,
  `descri` VARCHAR(150) NULL,
  `un` VARCHAR(10) NULL,
  `limitkwh` DECIMAL(14,2) NULL DEFAULT 0,
  `valor` DECIMAL(14,6) NULL DEFAULT 0,
  `datanova` VARCHAR(10) NULL,
  `referencia` DATE NOT NULL,
  `flgcasc` VARCHAR(1) NULL,
  PRIMARY KEY (`num`, `referencia`)
);
