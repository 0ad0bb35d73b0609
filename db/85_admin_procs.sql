-- Stored procedures of the admin area, written from how the screens call them.

DELIMITER $$

-- Frm_UserRights, deleting the last user of a company / fiscal-year profile: "deletion of all
-- data for this company/fiscal-year profile". Every table of this database that carries both a
-- company column (companies_id or company_id) and fiscalyear_id loses its rows of the profile;
-- first the detail lines of the profile's vouchers, invoices, receipts, cheques and
-- subscriptions, which carry only their master's id.
DROP PROCEDURE IF EXISTS proc_DeleteData $$
CREATE PROCEDURE proc_DeleteData(IN v_companyid BIGINT, IN v_fiscalyearid BIGINT)
BEGIN
  DECLARE v_done INT DEFAULT 0;
  DECLARE v_table, v_column VARCHAR(64);
  DECLARE cur CURSOR FOR
    SELECT c.table_name, c.column_name FROM information_schema.columns c
     INNER JOIN information_schema.columns f ON f.table_schema = c.table_schema AND f.table_name = c.table_name
     INNER JOIN information_schema.tables t ON t.table_schema = c.table_schema AND t.table_name = c.table_name
     WHERE c.table_schema = DATABASE() AND c.column_name IN ('companies_id', 'company_id')
       AND f.column_name = 'fiscalyear_id' AND t.table_type = 'BASE TABLE';
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_done = 1;

  DELETE d FROM vouchers_d d INNER JOIN vouchers_m m ON m.voucher_id = d.voucher_id
   WHERE m.companies_id = v_companyid AND m.fiscalyear_id = v_fiscalyearid;
  DELETE d FROM vouchers_d_pending d INNER JOIN vouchers_m_pending m ON m.voucher_id = d.voucher_id
   WHERE m.companies_id = v_companyid AND m.fiscalyear_id = v_fiscalyearid;
  DELETE d FROM saletax_d d INNER JOIN saletax_m m ON m.saletaxm_id = d.saletaxm_id
   WHERE m.companies_id = v_companyid AND m.fiscalyear_id = v_fiscalyearid;
  DELETE d FROM salereceipt_d d INNER JOIN salereceipt_m m ON m.saleReceiptM_id = d.SaleReceiptm_id
   WHERE m.companies_id = v_companyid AND m.fiscalyear_id = v_fiscalyearid;
  DELETE d FROM chequereceiveissue_d d INNER JOIN chequereceiveissue_m m ON m.ChequeReceiveIssueM_id = d.ChequeReceiveIssueM_id
   WHERE m.companies_id = v_companyid AND m.fiscalyear_id = v_fiscalyearid;
  DELETE d FROM subscription_d d INNER JOIN subscription_m m ON m.subscriptionm_id = d.subscriptionm_id
   WHERE m.companies_id = v_companyid AND m.fiscalyear_id = v_fiscalyearid;

  SET @del_company = v_companyid, @del_fiscalyear = v_fiscalyearid;
  OPEN cur;
  tables_loop: LOOP
    FETCH cur INTO v_table, v_column;
    IF v_done = 1 THEN
      LEAVE tables_loop;
    END IF;
    SET @del_sql = CONCAT('DELETE FROM `', v_table, '` WHERE `', v_column, '` = ? AND fiscalyear_id = ?');
    PREPARE del_stmt FROM @del_sql;
    EXECUTE del_stmt USING @del_company, @del_fiscalyear;
    DEALLOCATE PREPARE del_stmt;
  END LOOP;
  CLOSE cur;
END $$

DELIMITER ;
