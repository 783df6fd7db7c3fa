-- Deliveries of documents and letters to consumer units (frmAtendimentoComercialRegistroEntrega).
CREATE TABLE IF NOT EXISTS `registro_entrega` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_uc` INT NOT NULL DEFAULT 0,
  `documento` VARCHAR(150) NOT NULL DEFAULT '',
  `recebedor` VARCHAR(150) NOT NULL DEFAULT '',
  `data_entrega` DATE NULL,
  `observacao` TEXT NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`),
  KEY `id_uc` (`id_uc`)
);
