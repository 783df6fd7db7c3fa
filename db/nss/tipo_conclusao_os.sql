-- Kinds of conclusion (payment of the service) confirmed before a 30.xx order is concluded.
CREATE TABLE IF NOT EXISTS `tipo_conclusao_os` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
INSERT IGNORE INTO `tipo_conclusao_os` (`id`, `descricao`) VALUES
  (1, 'PAGAMENTO À VISTA'),
  (2, 'PAGAMENTO PARCELADO'),
  (3, 'SEM COBRANÇA');
