-- The history printed on a group A bill: one line for each of the last thirteen months of its account
-- up to the bill's month (consumption and demand in and out of peak, value, due and payment dates).
-- CriaHistFaturaNF fills the lines of one bill and keeps only those of the bills being printed.
CREATE TABLE IF NOT EXISTS `temp_hist_fatura_a` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `numnf` BIGINT NULL DEFAULT 0,
  `zona` VARCHAR(3) NULL,
  `livro` VARCHAR(2) NULL,
  `conta` VARCHAR(6) NULL,
  `mesano` VARCHAR(7) NULL,
  `consumo_p` DOUBLE NULL DEFAULT 0,
  `consumo_fp` DOUBLE NULL DEFAULT 0,
  `demanda_p` DOUBLE NULL DEFAULT 0,
  `demanda_fp` DOUBLE NULL DEFAULT 0,
  `valor` DOUBLE NULL DEFAULT 0,
  `datavenc` DATE NULL,
  `datapag` DATE NULL,
  PRIMARY KEY (`id`)
);
DELIMITER //
CREATE PROCEDURE IF NOT EXISTS `CriaHistFaturaNF`(pNumNf DOUBLE, pMesAno VARCHAR(7), pZona VARCHAR(3), pLivro VARCHAR(2), pConta VARCHAR(6), pTabela VARCHAR(20))
BEGIN
  DELETE FROM `temp_hist_fatura_a` WHERE `numnf` = pNumNf OR `numnf` NOT IN (SELECT `numnf` FROM `temp_fatura_a`);
  INSERT INTO `temp_hist_fatura_a` (`numnf`, `zona`, `livro`, `conta`, `mesano`, `consumo_p`, `consumo_fp`, `demanda_p`, `demanda_fp`, `valor`, `datavenc`, `datapag`)
  SELECT pNumNf, `zona`, `livro`, `conta`, `mesano`,
         IF(MID(`ta`, 3, 2) = 'A4', `buscavaloritem`(`itensserv`, '0302010009'), `buscavaloritem`(`itensserv`, '0302010010')),
         IF(MID(`ta`, 3, 2) = 'A4', 0, `buscavaloritem`(`itensserv`, '0302010011')),
         IF(MID(`ta`, 3, 2) = 'A4', `buscavaloritem`(`itensserv`, '0302010017') + `buscavaloritem`(`itensserv`, '0302010018'), `buscavaloritem`(`itensserv`, '0302010021') + `buscavaloritem`(`itensserv`, '0302010022')),
         IF(MID(`ta`, 3, 2) = 'A4', 0, `buscavaloritem`(`itensserv`, '0302010025') + `buscavaloritem`(`itensserv`, '0302010026')),
         `valortot`, `datavenc`, `datapag`
    FROM `nf`
   WHERE `zona` = pZona AND `livro` = pLivro AND `conta` = pConta AND IFNULL(`flgst`, '') <> 'C'
     AND CONCAT(RIGHT(`mesano`, 4), LEFT(`mesano`, 2)) <= CONCAT(RIGHT(pMesAno, 4), LEFT(pMesAno, 2))
   ORDER BY CONCAT(RIGHT(`mesano`, 4), LEFT(`mesano`, 2)) DESC LIMIT 13;
END//
DELIMITER ;
