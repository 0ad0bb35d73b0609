-- Area masters1: routines of the chart of accounts and lookup-list screens.
-- The screens pass an empty text box through VB's Replace(), which gives Nothing for an empty
-- string, so the parameter arrives as NULL; the screens read these columns back as text. These
-- triggers store such a NULL as the empty text the user left (MariaDB runs BEFORE triggers
-- ahead of the NOT NULL check).

DROP TRIGGER IF EXISTS coa_bi_emptytext;
DROP TRIGGER IF EXISTS coa_bu_emptytext;
DROP TRIGGER IF EXISTS customer_type_bi_emptytext;
DROP TRIGGER IF EXISTS customer_type_bu_emptytext;

DELIMITER $$
CREATE TRIGGER coa_bi_emptytext BEFORE INSERT ON coa FOR EACH ROW
BEGIN
  SET NEW.coa_name = IFNULL(NEW.coa_name, ''), NEW.coa_name_audit = IFNULL(NEW.coa_name_audit, ''),
      NEW.coa_name_urdu = IFNULL(NEW.coa_name_urdu, ''), NEW.ref = IFNULL(NEW.ref, '');
END$$
CREATE TRIGGER coa_bu_emptytext BEFORE UPDATE ON coa FOR EACH ROW
BEGIN
  SET NEW.coa_name = IFNULL(NEW.coa_name, ''), NEW.coa_name_audit = IFNULL(NEW.coa_name_audit, ''),
      NEW.coa_name_urdu = IFNULL(NEW.coa_name_urdu, ''), NEW.ref = IFNULL(NEW.ref, '');
END$$
CREATE TRIGGER customer_type_bi_emptytext BEFORE INSERT ON customer_type FOR EACH ROW
BEGIN
  SET NEW.customertype_code = IFNULL(NEW.customertype_code, ''), NEW.customertype_name = IFNULL(NEW.customertype_name, ''),
      NEW.customertype_nameUrdu = IFNULL(NEW.customertype_nameUrdu, '');
END$$
CREATE TRIGGER customer_type_bu_emptytext BEFORE UPDATE ON customer_type FOR EACH ROW
BEGIN
  SET NEW.customertype_code = IFNULL(NEW.customertype_code, ''), NEW.customertype_name = IFNULL(NEW.customertype_name, ''),
      NEW.customertype_nameUrdu = IFNULL(NEW.customertype_nameUrdu, '');
END$$
DELIMITER ;

-- One account's closing balance at v_dt_to into tmp_acctrialclosingbalonly (the party balance of
-- the chart of accounts and of the finance screens, Common.show_partybalance): from the company's
-- own sources, or (_v4) from the sources the caller names.
DELIMITER $$
DROP PROCEDURE IF EXISTS proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc $$
CREATE PROCEDURE proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc(IN v_coa_id BIGINT, IN v_dt_to DATETIME,
    IN v_UserId BIGINT, IN v_InsertIntoTempTable SMALLINT)
BEGIN
  CALL proc_acctrialClosingBalOnly_MultiCurrency(v_coa_id, v_dt_to, v_InsertIntoTempTable, v_UserId);
END $$
DROP PROCEDURE IF EXISTS proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc_v4 $$
CREATE PROCEDURE proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc_v4(IN v_coa_id BIGINT, IN v_dt_to DATETIME,
    IN v_UserId BIGINT, IN v_InsertIntoTempTable SMALLINT, IN v_gl SMALLINT, IN v_inventory SMALLINT,
    IN v_subscription SMALLINT, IN v_FinancialsTable_Name VARCHAR(64))
BEGIN
  DECLARE v_company, v_fiscalyear BIGINT DEFAULT 0;
  SELECT companies_id, fiscalyear_id INTO v_company, v_fiscalyear FROM coa WHERE coa_id = v_coa_id;
  CALL proc_accEntries_Collect(v_company, v_fiscalyear, v_dt_to, v_gl, v_inventory, v_FinancialsTable_Name);
  DELETE FROM tmp_acctrialclosingbalonly WHERE User_Id = v_UserId;
  INSERT INTO tmp_acctrialclosingbalonly (coa_id, currency_id, tag_id, Balance, User_Id)
  SELECT coa_id, currency_id, 0, SUM(amount), v_UserId FROM tt_accentries WHERE coa_id = v_coa_id GROUP BY coa_id, currency_id;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT coa_id, currency_id, Balance AS balance FROM tmp_acctrialclosingbalonly WHERE User_Id = v_UserId;
  END IF;
END $$
DELIMITER ;
