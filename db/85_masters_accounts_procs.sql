-- Routines of the chart of accounts and lookup-list screens.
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
