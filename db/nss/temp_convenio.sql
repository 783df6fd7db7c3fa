-- Work table of the agreement adhesion report (frmRelAdesaoConvenio), one set of rows a computer.
CREATE TABLE IF NOT EXISTS `temp_convenio` (
  `id_consumidor` INT NULL,
  `consreg_fatwin` BIGINT NULL,
  `matricula` BIGINT NULL,
  `nome` VARCHAR(150) NULL,
  `telefone` VARCHAR(50) NULL,
  `data_cadastro` DATE NULL,
  `id_uc` INT NULL,
  `unid_id_fatwin` BIGINT NULL,
  `zlc` VARCHAR(20) NULL,
  `codigo_convenio` VARCHAR(20) NULL,
  `valor_convenio` DECIMAL(14,2) NULL,
  `data_adesao_convenio` DATE NULL,
  `nome_computador` VARCHAR(100) NULL
);
