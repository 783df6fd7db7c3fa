-- Service points chosen by frmSelecionaPostoAtendimento.
CREATE TABLE IF NOT EXISTS `posto_atendimento` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(60) NOT NULL,
  PRIMARY KEY (`id`)
);
INSERT IGNORE INTO `posto_atendimento` (`id`, `descricao`) VALUES (1, 'Sede');
