-- Element names of the Anexo I XML by regulator classification (frmRelatorioAnexo1Reclamacao writes the same rows
-- when it creates the table).
CREATE TABLE IF NOT EXISTS `anexoi_xml` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `id_sigla` VARCHAR(50) NOT NULL DEFAULT '',
  `id_classificacao_comercial` VARCHAR(10) NOT NULL DEFAULT ''
);
INSERT IGNORE INTO `anexoi_xml` (`id`, `id_sigla`, `id_classificacao_comercial`) VALUES
  (1, 'Tarifas', '20.01'), (2, 'Faturas', '20.02'), (3, 'Suspensao_indevida', '20.03'), (4, 'Atendimento', '20.04'),
  (5, 'Prazos', '20.05'), (6, 'Tensao_de_fornecimento', '20.06'), (7, 'Problemas_instalacao', '20.07'),
  (8, 'Danos_eletricos', '20.08'), (9, 'Indisponibilidade_agencia', '20.09'), (10, 'Alteracao_Cadastral', '20.10'),
  (11, 'Variacao_de_consumo', '20.11'), (12, 'Erro_de_leitura', '20.12'), (13, 'Entrega_de_contas', '20.13'),
  (14, 'Custo_de_disponibilidade', '20.14'), (15, 'Cobranca_por_irregularidade', '20.15'), (16, 'Cobranca_indevida', '20.16'),
  (17, 'Outros', '20.17'), (18, 'Reclamacao_de_interrupcao', '200.01');
