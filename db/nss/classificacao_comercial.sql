-- Commercial classification of attendances and service orders (codes such as 3001, 300201).
CREATE TABLE IF NOT EXISTS `classificacao_comercial` (
  `id` VARCHAR(20) NOT NULL,
  `descricao` VARCHAR(150) NULL,
  `prazo_urbano` BIGINT NULL DEFAULT 0,
  `prazo_rural` BIGINT NULL DEFAULT 0,
  `prazo_uteis` BIGINT NULL DEFAULT 0,
  `unidade` VARCHAR(10) NULL,
  `id_setor` BIGINT NULL DEFAULT 0,
  `ds_setor` VARCHAR(150) NULL,
  `anexoi` VARCHAR(150) NULL,
  `calc_der_fer` VARCHAR(150) NULL,
  `ouvidoria` VARCHAR(150) NULL,
  `id_fatwin` VARCHAR(20) NULL,
  `controle_movimentacao` TINYINT NOT NULL DEFAULT 0,
  `cod_baixa` INT NOT NULL DEFAULT 0,
  `historico` VARCHAR(255) NULL,
  `imprime_os_automatica` TINYINT NOT NULL DEFAULT 0,
  `imprime_aviso_automatico` TINYINT NOT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
