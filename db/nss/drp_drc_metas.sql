-- DRP/DRC goals (frmCadastroMetas_DRP_DRC); the calculation uses the latest row.
CREATE TABLE IF NOT EXISTS `drp_drc_metas` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `data_cadastro` DATE NOT NULL,
  `drp_meta` DECIMAL(10,2) NULL,
  `drc_meta` DECIMAL(10,2) NULL
);
