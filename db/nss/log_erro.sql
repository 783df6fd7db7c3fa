CREATE TABLE IF NOT EXISTS `log_erro` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `data_hora` DATETIME NOT NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `sistema` VARCHAR(50) NULL,
  `descricao` TEXT NULL,
  `comando_sql` TEXT NULL
);
