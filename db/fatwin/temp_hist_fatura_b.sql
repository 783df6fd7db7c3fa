-- The history printed on a group B bill: for its account, the bill of the month (1) and the twelve
-- before it (2 to 13): consumption billed, value, month, due date and payment date (zero date while
-- unpaid). CriaHistFaturaNFgrupoBNovo fills the row of one bill and keeps only the rows of the bills
-- the workstations are printing (temp_fatura); getmesconsumo gives the month of a consumption.
CREATE TABLE IF NOT EXISTS `temp_hist_fatura_b` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `zona` VARCHAR(3) NULL,
  `livro` VARCHAR(2) NULL,
  `conta` VARCHAR(6) NULL,
  `numnf` BIGINT NULL DEFAULT 0,
  `pconsp1` DOUBLE NULL DEFAULT 0,
  `valor1` DOUBLE NULL DEFAULT 0,
  `mesano1` VARCHAR(7) NULL,
  `datavct1` DATE NULL,
  `datapag1` DATE NULL,
  `pconsp2` DOUBLE NULL DEFAULT 0,
  `valor2` DOUBLE NULL DEFAULT 0,
  `mesano2` VARCHAR(7) NULL,
  `datavct2` DATE NULL,
  `datapag2` DATE NULL,
  `pconsp3` DOUBLE NULL DEFAULT 0,
  `valor3` DOUBLE NULL DEFAULT 0,
  `mesano3` VARCHAR(7) NULL,
  `datavct3` DATE NULL,
  `datapag3` DATE NULL,
  `pconsp4` DOUBLE NULL DEFAULT 0,
  `valor4` DOUBLE NULL DEFAULT 0,
  `mesano4` VARCHAR(7) NULL,
  `datavct4` DATE NULL,
  `datapag4` DATE NULL,
  `pconsp5` DOUBLE NULL DEFAULT 0,
  `valor5` DOUBLE NULL DEFAULT 0,
  `mesano5` VARCHAR(7) NULL,
  `datavct5` DATE NULL,
  `datapag5` DATE NULL,
  `pconsp6` DOUBLE NULL DEFAULT 0,
  `valor6` DOUBLE NULL DEFAULT 0,
  `mesano6` VARCHAR(7) NULL,
  `datavct6` DATE NULL,
  `datapag6` DATE NULL,
  `pconsp7` DOUBLE NULL DEFAULT 0,
  `valor7` DOUBLE NULL DEFAULT 0,
  `mesano7` VARCHAR(7) NULL,
  `datavct7` DATE NULL,
  `datapag7` DATE NULL,
  `pconsp8` DOUBLE NULL DEFAULT 0,
  `valor8` DOUBLE NULL DEFAULT 0,
  `mesano8` VARCHAR(7) NULL,
  `datavct8` DATE NULL,
  `datapag8` DATE NULL,
  `pconsp9` DOUBLE NULL DEFAULT 0,
  `valor9` DOUBLE NULL DEFAULT 0,
  `mesano9` VARCHAR(7) NULL,
  `datavct9` DATE NULL,
  `datapag9` DATE NULL,
  `pconsp10` DOUBLE NULL DEFAULT 0,
  `valor10` DOUBLE NULL DEFAULT 0,
  `mesano10` VARCHAR(7) NULL,
  `datavct10` DATE NULL,
  `datapag10` DATE NULL,
  `pconsp11` DOUBLE NULL DEFAULT 0,
  `valor11` DOUBLE NULL DEFAULT 0,
  `mesano11` VARCHAR(7) NULL,
  `datavct11` DATE NULL,
  `datapag11` DATE NULL,
  `pconsp12` DOUBLE NULL DEFAULT 0,
  `valor12` DOUBLE NULL DEFAULT 0,
  `mesano12` VARCHAR(7) NULL,
  `datavct12` DATE NULL,
  `datapag12` DATE NULL,
  `pconsp13` DOUBLE NULL DEFAULT 0,
  `valor13` DOUBLE NULL DEFAULT 0,
  `mesano13` VARCHAR(7) NULL,
  `datavct13` DATE NULL,
  `datapag13` DATE NULL,
  PRIMARY KEY (`id`)
);
DELIMITER //
CREATE PROCEDURE IF NOT EXISTS `CriaHistFaturaNFgrupoBNovo`(pNumNf VARCHAR(20), pZona VARCHAR(3), pLivro VARCHAR(2), pConta VARCHAR(6), pTabela VARCHAR(20), pAnoMes BIGINT, pConsId VARCHAR(20), pUnidId VARCHAR(20))
BEGIN
  DECLARE intLinha INT DEFAULT 0;
  DECLARE bolFim BOOLEAN DEFAULT FALSE;
  DECLARE dblConsumo, dblValor DOUBLE;
  DECLARE strMesAno VARCHAR(7);
  DECLARE datVenc, datPag DATE;
  DECLARE curFaturas CURSOR FOR
    SELECT `buscavaloritem`(`itensserv`, '030201009'), `valortot`, `mesano`, `datavenc`, `datapag` FROM `nf`
     WHERE `zona` = pZona AND `livro` = pLivro AND `conta` = pConta AND `unid_id` = pUnidId AND IFNULL(`flgst`, '') <> 'C'
       AND CONCAT(RIGHT(`mesano`, 4), LEFT(`mesano`, 2)) + 0 <= pAnoMes
     ORDER BY CONCAT(RIGHT(`mesano`, 4), LEFT(`mesano`, 2)) DESC LIMIT 13;
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET bolFim = TRUE;
  DELETE FROM `temp_hist_fatura_b` WHERE (`zona` = pZona AND `livro` = pLivro AND `conta` = pConta)
     OR NOT EXISTS (SELECT 1 FROM `temp_fatura` t WHERE t.`zona` = `temp_hist_fatura_b`.`zona` AND t.`livro` = `temp_hist_fatura_b`.`livro` AND t.`conta` = `temp_hist_fatura_b`.`conta`);
  INSERT INTO `temp_hist_fatura_b` (`zona`, `livro`, `conta`, `numnf`) VALUES (pZona, pLivro, pConta, pNumNf);
  OPEN curFaturas;
  lerFaturas: LOOP
    FETCH curFaturas INTO dblConsumo, dblValor, strMesAno, datVenc, datPag;
    IF bolFim THEN LEAVE lerFaturas; END IF;
    SET intLinha = intLinha + 1;
    UPDATE `temp_hist_fatura_b` SET
      `pconsp1` = IF(intLinha = 1, dblConsumo, `pconsp1`), `valor1` = IF(intLinha = 1, dblValor, `valor1`), `mesano1` = IF(intLinha = 1, strMesAno, `mesano1`), `datavct1` = IF(intLinha = 1, datVenc, `datavct1`), `datapag1` = IF(intLinha = 1, IFNULL(datPag, '0000-00-00'), `datapag1`),
      `pconsp2` = IF(intLinha = 2, dblConsumo, `pconsp2`), `valor2` = IF(intLinha = 2, dblValor, `valor2`), `mesano2` = IF(intLinha = 2, strMesAno, `mesano2`), `datavct2` = IF(intLinha = 2, datVenc, `datavct2`), `datapag2` = IF(intLinha = 2, IFNULL(datPag, '0000-00-00'), `datapag2`),
      `pconsp3` = IF(intLinha = 3, dblConsumo, `pconsp3`), `valor3` = IF(intLinha = 3, dblValor, `valor3`), `mesano3` = IF(intLinha = 3, strMesAno, `mesano3`), `datavct3` = IF(intLinha = 3, datVenc, `datavct3`), `datapag3` = IF(intLinha = 3, IFNULL(datPag, '0000-00-00'), `datapag3`),
      `pconsp4` = IF(intLinha = 4, dblConsumo, `pconsp4`), `valor4` = IF(intLinha = 4, dblValor, `valor4`), `mesano4` = IF(intLinha = 4, strMesAno, `mesano4`), `datavct4` = IF(intLinha = 4, datVenc, `datavct4`), `datapag4` = IF(intLinha = 4, IFNULL(datPag, '0000-00-00'), `datapag4`),
      `pconsp5` = IF(intLinha = 5, dblConsumo, `pconsp5`), `valor5` = IF(intLinha = 5, dblValor, `valor5`), `mesano5` = IF(intLinha = 5, strMesAno, `mesano5`), `datavct5` = IF(intLinha = 5, datVenc, `datavct5`), `datapag5` = IF(intLinha = 5, IFNULL(datPag, '0000-00-00'), `datapag5`),
      `pconsp6` = IF(intLinha = 6, dblConsumo, `pconsp6`), `valor6` = IF(intLinha = 6, dblValor, `valor6`), `mesano6` = IF(intLinha = 6, strMesAno, `mesano6`), `datavct6` = IF(intLinha = 6, datVenc, `datavct6`), `datapag6` = IF(intLinha = 6, IFNULL(datPag, '0000-00-00'), `datapag6`),
      `pconsp7` = IF(intLinha = 7, dblConsumo, `pconsp7`), `valor7` = IF(intLinha = 7, dblValor, `valor7`), `mesano7` = IF(intLinha = 7, strMesAno, `mesano7`), `datavct7` = IF(intLinha = 7, datVenc, `datavct7`), `datapag7` = IF(intLinha = 7, IFNULL(datPag, '0000-00-00'), `datapag7`),
      `pconsp8` = IF(intLinha = 8, dblConsumo, `pconsp8`), `valor8` = IF(intLinha = 8, dblValor, `valor8`), `mesano8` = IF(intLinha = 8, strMesAno, `mesano8`), `datavct8` = IF(intLinha = 8, datVenc, `datavct8`), `datapag8` = IF(intLinha = 8, IFNULL(datPag, '0000-00-00'), `datapag8`),
      `pconsp9` = IF(intLinha = 9, dblConsumo, `pconsp9`), `valor9` = IF(intLinha = 9, dblValor, `valor9`), `mesano9` = IF(intLinha = 9, strMesAno, `mesano9`), `datavct9` = IF(intLinha = 9, datVenc, `datavct9`), `datapag9` = IF(intLinha = 9, IFNULL(datPag, '0000-00-00'), `datapag9`),
      `pconsp10` = IF(intLinha = 10, dblConsumo, `pconsp10`), `valor10` = IF(intLinha = 10, dblValor, `valor10`), `mesano10` = IF(intLinha = 10, strMesAno, `mesano10`), `datavct10` = IF(intLinha = 10, datVenc, `datavct10`), `datapag10` = IF(intLinha = 10, IFNULL(datPag, '0000-00-00'), `datapag10`),
      `pconsp11` = IF(intLinha = 11, dblConsumo, `pconsp11`), `valor11` = IF(intLinha = 11, dblValor, `valor11`), `mesano11` = IF(intLinha = 11, strMesAno, `mesano11`), `datavct11` = IF(intLinha = 11, datVenc, `datavct11`), `datapag11` = IF(intLinha = 11, IFNULL(datPag, '0000-00-00'), `datapag11`),
      `pconsp12` = IF(intLinha = 12, dblConsumo, `pconsp12`), `valor12` = IF(intLinha = 12, dblValor, `valor12`), `mesano12` = IF(intLinha = 12, strMesAno, `mesano12`), `datavct12` = IF(intLinha = 12, datVenc, `datavct12`), `datapag12` = IF(intLinha = 12, IFNULL(datPag, '0000-00-00'), `datapag12`),
      `pconsp13` = IF(intLinha = 13, dblConsumo, `pconsp13`), `valor13` = IF(intLinha = 13, dblValor, `valor13`), `mesano13` = IF(intLinha = 13, strMesAno, `mesano13`), `datavct13` = IF(intLinha = 13, datVenc, `datavct13`), `datapag13` = IF(intLinha = 13, IFNULL(datPag, '0000-00-00'), `datapag13`)
     WHERE `zona` = pZona AND `livro` = pLivro AND `conta` = pConta;
  END LOOP;
  CLOSE curFaturas;
END//
CREATE FUNCTION IF NOT EXISTS `getmesconsumo`(pZona VARCHAR(3), pLivro VARCHAR(2), pConta VARCHAR(6), pConsumo DOUBLE) RETURNS VARCHAR(7) NOT DETERMINISTIC READS SQL DATA
  RETURN (SELECT `mesano` FROM `nf` WHERE `zona` = pZona AND `livro` = pLivro AND `conta` = pConta AND IFNULL(`flgst`, '') <> 'C'
             AND `buscavaloritem`(`itensserv`, '030201009') = pConsumo ORDER BY CONCAT(RIGHT(`mesano`, 4), LEFT(`mesano`, 2)) DESC LIMIT 1)//
DELIMITER ;
