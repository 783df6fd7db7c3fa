-- Banks of the billing database (the unit's bank for automatic debit).
CREATE TABLE IF NOT EXISTS `bancos` (
  `ban_id` INT NOT NULL,
  `nmbco` VARCHAR(100) NULL,
  PRIMARY KEY (`ban_id`)
);
