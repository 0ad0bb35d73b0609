-- Outside services: the FTP server that screens keep in their settings rows
-- (ftpServer_address of every vouchertype_* table that has the column) is the one on this machine
-- (setup.sh: proftpd on 127.0.0.1, folder attachments/), where a seed left it empty. Loaded last,
-- after every area's seed.
DROP PROCEDURE IF EXISTS tmp_services_ftp;
DELIMITER $$
CREATE PROCEDURE tmp_services_ftp()
BEGIN
  DECLARE done INT DEFAULT 0;
  DECLARE t VARCHAR(64);
  DECLARE c CURSOR FOR SELECT table_name FROM information_schema.columns
    WHERE table_schema = DATABASE() AND column_name = 'ftpServer_address';
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET done = 1;
  OPEN c;
  next_table: LOOP
    FETCH c INTO t;
    IF done THEN LEAVE next_table; END IF;
    SET @s = CONCAT('UPDATE `', t, '` SET ftpServer_address = ? WHERE ftpServer_address = '''' OR ftpServer_address IS NULL');
    SET @a = 'ftp://127.0.0.1/attachments/';
    PREPARE u FROM @s;
    EXECUTE u USING @a;
    DEALLOCATE PREPARE u;
  END LOOP;
  CLOSE c;
END$$
DELIMITER ;
CALL tmp_services_ftp();
DROP PROCEDURE tmp_services_ftp;
