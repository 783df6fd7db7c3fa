-- The reference month (mesano_ref, yyyyMM) that an invoice, given by its number and billing month,
-- bills; CalcCM takes the first invoice from the month of the late service on (Anexo III compensation).
DELIMITER //
CREATE FUNCTION IF NOT EXISTS `busca_referencia_original_fatura`(pNumnf BIGINT, pAnomesFat VARCHAR(20)) RETURNS VARCHAR(20) READS SQL DATA
  RETURN (SELECT `mesano_ref` FROM `nf` WHERE `numnf` = pNumnf AND `anomes_fat` = pAnomesFat LIMIT 1)//
DELIMITER ;
