-- Installments of an agreement (os_parcela.id = id_parcela).
CREATE TABLE IF NOT EXISTS `os_parcela_det` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_parcela` BIGINT NULL DEFAULT 0,
  `numero_parcela` BIGINT NULL DEFAULT 0,
  `valor` DECIMAL(14,2) NULL DEFAULT 0,
  `data_referencia` DATETIME NULL,
  `data_referencia_faturamento` DATETIME NULL,
  `data_pagamento` DATETIME NULL,
  `id_banco` BIGINT NULL DEFAULT 0,
  `descricao_banco` VARCHAR(150) NULL,
  `zona` VARCHAR(150) NULL,
  `livro` VARCHAR(150) NULL,
  `conta` VARCHAR(150) NULL,
  `unid_id` BIGINT NULL DEFAULT 0,
  `cons_id` BIGINT NULL DEFAULT 0,
  `flg` VARCHAR(150) NULL,
  `dt_cadastro` DATETIME NULL,
  `protocolo_atendimento_pagamento` VARCHAR(30) NULL,
  `id_banco_pagamento` INT NULL,
  `id_usuario_pagamento` INT NULL,
  PRIMARY KEY (`id`)
);
