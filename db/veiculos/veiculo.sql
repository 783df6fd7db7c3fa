-- Vehicles: listed by modPesquisa.PesquisarVeiculo and read by frmOrdemServicoAgenda.
CREATE TABLE IF NOT EXISTS `veiculo` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  `placa` VARCHAR(10) NOT NULL DEFAULT '',
  `descricao_marca` VARCHAR(60) NOT NULL DEFAULT '',
  `ano` INT NULL,
  `modelo` VARCHAR(60) NOT NULL DEFAULT '',
  `data_aquisicao` DATE NULL,
  `indicativo` VARCHAR(20) NOT NULL DEFAULT '',
  `ativo` TINYINT NOT NULL DEFAULT 1,
  PRIMARY KEY (`id`)
);
