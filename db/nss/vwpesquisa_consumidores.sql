-- The consumer and unit search (frmAtendimentoComercial, frmPesquisaSocio, the member reports):
-- one row a unit with its holder, and one row for each consumer without a unit (tipo_c 'C').
CREATE OR REPLACE VIEW `vwpesquisa_consumidores` AS
SELECT IFNULL(`u`.`situacao`, '') AS `img_situacao`, `c`.`id` AS `id_consumidor`, `c`.`nome` AS `nome_consumidor`,
  `c`.`cpf_cnpj` AS `cpf_cnpj_consumidor`, `c`.`rg` AS `rg_consumidor`, `c`.`data_nascimento`,
  `u`.`id` AS `id_uc`, CONCAT(LEFT(`u`.`zlc`, 3), '.', MID(`u`.`zlc`, 4, 2), '.', RIGHT(`u`.`zlc`, 6)) AS `zlc`, `u`.`nome` AS `nome_uc`, `u`.`numero_medidor`, `u`.`cpf_cnpj` AS `cpf_cnpj_uc`,
  `u`.`rg` AS `rg_uc`, `u`.`endereco`, `u`.`numero`, `u`.`cep`, `u`.`complemento`, `u`.`bairro`, `u`.`distrito`,
  `u`.`cidade`, `u`.`uf`, `u`.`situacao`, IF(`u`.`id` IS NULL, 'C', 'U') AS `tipo_c`, `u`.`rota`, `u`.`sequencia`,
  `u`.`numero_caixa`, `c`.`matricula`, `u`.`data_ligacao`
FROM `consumidor` `c` LEFT JOIN `uc` `u` ON `u`.`id_consumidor` = `c`.`id`;
