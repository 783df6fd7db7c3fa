-- DRP/DRC competences: opened by FrmInicioCompetencia or the calculation's XML, closed by FrmFechamentoDrpDrc
-- or that XML. mes is two-digit text, ano_mes is yyyymm.
CREATE TABLE IF NOT EXISTS `fechamento_competencia` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `ano_mes` INT NOT NULL,
  `mes` CHAR(2) NOT NULL,
  `ano` INT NOT NULL,
  `fechado` TINYINT NULL DEFAULT 0,
  `abertura` DATE NULL,
  `fechamento` DATE NULL
);
