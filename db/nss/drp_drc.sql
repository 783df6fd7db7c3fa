-- DRP/DRC voltage indicators of the units measured in a competence (frmCadastroUC_DRP_DRC, FrmCalculoDRP_DRC):
-- one row per ano_mes (yyyymm) and unit code.
CREATE TABLE IF NOT EXISTS `drp_drc` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `ano_mes` INT NOT NULL,
  `codigo_uc` VARCHAR(20) NOT NULL,
  `drp_indicador` DECIMAL(10,2) NULL,
  `drc_indicador` DECIMAL(10,2) NULL,
  `mes_ano_formatado` VARCHAR(10) NULL,
  KEY `ano_mes_uc` (`ano_mes`, `codigo_uc`)
);
