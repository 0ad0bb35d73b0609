-- Stored procedures of the finance area, written from how the screens fill and read
-- their tables.
--
-- Subscriptions post their billing as due dates (subscription_duedates): one row per billing
-- period of each subscription line, on the first day of the period, for the line's amount
-- (qty x rate - discount + tax). The period follows the subscribable's billing method:
-- 3 = yearly (12 months), 6 = half-yearly (6 months), otherwise monthly.

DELIMITER $$

DROP PROCEDURE IF EXISTS proc_AccSubscriptionTrans $$
-- Rebuilds the due dates of one subscription line inside [v_from_Dated, v_to_Dated].
-- Called by Common.Subscription_YearlyRewal and the half-yearly extension.
CREATE PROCEDURE proc_AccSubscriptionTrans(IN v_subscriptiond_id INT, IN v_from_Dated DATETIME, IN v_to_Dated DATETIME)
BEGIN
  DECLARE v_customer_id INT DEFAULT 0;
  DECLARE v_subscribable_id INT DEFAULT 0;
  DECLARE v_start DATETIME;
  DECLARE v_end DATETIME;
  DECLARE v_amount DECIMAL(18,4) DEFAULT 0;
  DECLARE v_months INT DEFAULT 1;
  DECLARE v_due DATETIME;
  DECLARE v_found INT DEFAULT 0;

  SELECT COUNT(*) INTO v_found FROM subscription_d WHERE subscriptiond_id = v_subscriptiond_id;
  DELETE FROM subscription_duedates WHERE subscriptiond_id = v_subscriptiond_id;
  IF v_found > 0 THEN
    SELECT subscription_m.customer_id, subscription_d.subscribable_id,
           subscription_d.Subscription_StartingDate, subscription_d.Subscription_EndingDate,
           ABS(subscription_d.qty) * subscription_d.rate - ABS(subscription_d.disc_value) + ABS(subscription_d.tax_value),
           CASE IFNULL(subscribables.BillingMethod_Id, 0) WHEN 3 THEN 12 WHEN 6 THEN 6 ELSE 1 END
      INTO v_customer_id, v_subscribable_id, v_start, v_end, v_amount, v_months
      FROM subscription_d
      INNER JOIN subscription_m ON subscription_m.subscriptionm_id = subscription_d.subscriptionm_id
      LEFT JOIN subscribables ON subscribables.subscribable_id = subscription_d.subscribable_id
     WHERE subscription_d.subscriptiond_id = v_subscriptiond_id;

    SET v_due = v_start;
    WHILE v_due IS NOT NULL AND v_due <= v_end AND v_due <= v_to_Dated DO
      IF v_due >= v_from_Dated THEN
        INSERT INTO subscription_duedates (subscriptionduedates_id, customer_id, subscriptiond_id, subscribable_id, due_date, amount)
        SELECT IFNULL(MAX(subscriptionduedates_id), 0) + 1, v_customer_id, v_subscriptiond_id, v_subscribable_id, v_due, v_amount
          FROM subscription_duedates;
      END IF;
      SET v_due = DATE_ADD(v_due, INTERVAL v_months MONTH);
    END WHILE;
  END IF;
END $$

DROP PROCEDURE IF EXISTS proc_AccSubscriptionTransCoa $$
-- Rebuilds the due dates of every subscription line of the customer whose ledger account is
-- v_coa_id. Frm_Subscription calls it after each change, having deleted the customer's due dates.
CREATE PROCEDURE proc_AccSubscriptionTransCoa(IN v_coa_id BIGINT, IN v_from_Dated DATETIME, IN v_to_Dated DATETIME)
BEGIN
  DECLARE v_done INT DEFAULT 0;
  DECLARE v_id INT;
  DECLARE cur CURSOR FOR
    SELECT subscription_d.subscriptiond_id
      FROM subscription_d
      INNER JOIN subscription_m ON subscription_m.subscriptionm_id = subscription_d.subscriptionm_id
      INNER JOIN customers ON customers.customer_id = subscription_m.customer_id
     WHERE customers.customer_coaid = v_coa_id;
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_done = 1;
  OPEN cur;
  lines_loop: LOOP
    FETCH cur INTO v_id;
    IF v_done = 1 THEN
      LEAVE lines_loop;
    END IF;
    CALL proc_AccSubscriptionTrans(v_id, v_from_Dated, v_to_Dated);
  END LOOP;
  CLOSE cur;
END $$

DROP PROCEDURE IF EXISTS proc_SubscriptionClosureAndExtention $$
-- Frm_SubscriptionClosureAndExtension: every line of the subscribable (of this company and year's
-- subscriptions) running on v_ActiveOn_Dated is closed on v_CloseOn_Dated and continued by a copy
-- from the next day up to v_ExtendUpto_Dated at its rate plus V_AddToRate; both are reposted.
CREATE PROCEDURE proc_SubscriptionClosureAndExtention(IN v_company_id INT, IN v_fiscalyear_id INT, IN v_subscribable_id INT,
  IN v_ActiveOn_Dated DATETIME, IN v_CloseOn_Dated DATETIME, IN v_ExtendUpto_Dated DATETIME, IN V_AddToRate DECIMAL(18,4))
BEGIN
  DECLARE v_done INT DEFAULT 0;
  DECLARE v_id INT;
  DECLARE v_new INT;
  DECLARE cur CURSOR FOR
    SELECT subscription_d.subscriptiond_id
      FROM subscription_d
      INNER JOIN subscription_m ON subscription_m.subscriptionm_id = subscription_d.subscriptionm_id
     WHERE subscription_d.subscribable_id = v_subscribable_id
       AND subscription_m.companies_id = v_company_id
       AND subscription_m.fiscalyear_id = v_fiscalyear_id
       AND v_ActiveOn_Dated BETWEEN subscription_d.Subscription_StartingDate AND subscription_d.Subscription_EndingDate;
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_done = 1;

  DROP TEMPORARY TABLE IF EXISTS tmp_closing_lines;
  CREATE TEMPORARY TABLE tmp_closing_lines (subscriptiond_id INT NOT NULL);
  OPEN cur;
  read_loop: LOOP
    FETCH cur INTO v_id;
    IF v_done = 1 THEN
      LEAVE read_loop;
    END IF;
    INSERT INTO tmp_closing_lines VALUES (v_id);
  END LOOP;
  CLOSE cur;

  SET v_done = 0;
  BEGIN
    DECLARE cur2 CURSOR FOR SELECT subscriptiond_id FROM tmp_closing_lines;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_done = 1;
    OPEN cur2;
    close_loop: LOOP
      FETCH cur2 INTO v_id;
      IF v_done = 1 THEN
        LEAVE close_loop;
      END IF;
      INSERT INTO subscription_d (subscriptionm_id, subscribable_id, Subscription_StartingDate, Subscription_EndingDate, qty,
                                  SubscriptionBillingMethod_Detail, rate, disc_percent, disc_value, tax_percent, tax_value, seq_Id)
      SELECT subscriptionm_id, subscribable_id, DATE_ADD(DATE(v_CloseOn_Dated), INTERVAL 1 DAY), v_ExtendUpto_Dated, qty,
             SubscriptionBillingMethod_Detail, rate + V_AddToRate, disc_percent, disc_value, tax_percent, tax_value, seq_Id
        FROM subscription_d WHERE subscriptiond_id = v_id;
      SET v_new = LAST_INSERT_ID();
      UPDATE subscription_d SET Subscription_EndingDate = v_CloseOn_Dated WHERE subscriptiond_id = v_id;
      CALL proc_AccSubscriptionTrans(v_id, '1901-01-01', '2099-12-31');
      CALL proc_AccSubscriptionTrans(v_new, '1901-01-01', '2099-12-31');
    END LOOP;
    CLOSE cur2;
  END;
  DROP TEMPORARY TABLE IF EXISTS tmp_closing_lines;
END $$

DROP PROCEDURE IF EXISTS proc_ItemPerpetualAVCO $$
-- Perpetual weighted average cost of one item in a fiscal year and company: from the item's opening
-- (items_opening) its invoice lines are walked in date order; a line that brings stock in (qty > 0)
-- adds qty x rate to the stock value, a line that takes stock out (qty < 0) is costed at the running
-- average, which it carries in saletax_d.cost, and leaves the stock at that average. Each line
-- walked is marked AvgCosting_Done.
-- Called by Frm_UpdateCostofSales for every item of its scope and by the invoice screens after a
-- save (Frm_SaleTaxInvoice3 / 4).
CREATE PROCEDURE proc_ItemPerpetualAVCO(IN v_itemId BIGINT, IN v_FiscalYearId BIGINT, IN v_CompanyId BIGINT)
BEGIN
  DECLARE v_done INT DEFAULT 0;
  DECLARE v_id INT;
  DECLARE v_qty DECIMAL(18,4);
  DECLARE v_rate DECIMAL(18,4);
  DECLARE v_stock DECIMAL(18,4) DEFAULT 0;
  DECLARE v_value DECIMAL(18,4) DEFAULT 0;
  DECLARE v_avg DECIMAL(18,4) DEFAULT 0;
  DECLARE cur CURSOR FOR
    SELECT saletax_d.saletaxd_id, saletax_d.qty * IF(saletax_d.unit_equalto = 0, 1, saletax_d.unit_equalto),
           saletax_d.rate / IF(saletax_d.unit_equalto = 0, 1, saletax_d.unit_equalto)
      FROM saletax_d
      INNER JOIN saletax_m ON saletax_m.saletaxm_id = saletax_d.saletaxm_id
     WHERE saletax_d.item_id = v_itemId
       AND saletax_m.fiscalyear_id = v_FiscalYearId
       AND saletax_m.companies_id = v_CompanyId
     ORDER BY saletax_m.dated, saletax_d.saletaxd_id;
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_done = 1;
  SELECT IFNULL(SUM(qty * IF(unit_equalto = 0, 1, unit_equalto)), 0), IFNULL(SUM(Amount), 0) INTO v_stock, v_value
    FROM items_opening WHERE item_id = v_itemId;
  IF v_stock > 0 THEN
    SET v_avg = v_value / v_stock;
  END IF;
  OPEN cur;
  walk: LOOP
    FETCH cur INTO v_id, v_qty, v_rate;
    IF v_done = 1 THEN
      LEAVE walk;
    END IF;
    IF v_qty > 0 THEN
      SET v_value = v_value + v_qty * v_rate;
      SET v_stock = v_stock + v_qty;
      IF v_stock > 0 THEN
        SET v_avg = v_value / v_stock;
      END IF;
      UPDATE saletax_d SET AvgCosting_Done = 1 WHERE saletaxd_id = v_id;
    ELSE
      UPDATE saletax_d SET cost = v_avg, AvgCosting_Done = 1 WHERE saletaxd_id = v_id;
      SET v_stock = v_stock + v_qty;
      SET v_value = v_stock * v_avg;
    END IF;
  END LOOP;
  CLOSE cur;
END $$


-- The closing balance of one account at v_dt_to, for the party balance of the finance screens
-- (Common.show_partybalance): rows into tmp_acctrialclosingbalonly for v_UserId, which the caller
-- then sums by coa_id and user_id. Without _v4 the sources are the account's company's own.
DROP PROCEDURE IF EXISTS proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc $$
CREATE PROCEDURE proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc(IN v_coa_id BIGINT, IN v_dt_to DATETIME,
    IN v_UserId BIGINT, IN v_InsertIntoTempTable SMALLINT)
BEGIN
  CALL proc_acctrialClosingBalOnly_MultiCurrency(v_coa_id, v_dt_to, v_InsertIntoTempTable, v_UserId);
END $$

DROP PROCEDURE IF EXISTS proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc_v4 $$
CREATE PROCEDURE proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc_v4(IN v_coa_id BIGINT, IN v_dt_to DATETIME,
    IN v_UserId BIGINT, IN v_InsertIntoTempTable SMALLINT, IN V_GL SMALLINT, IN v_Inventory SMALLINT,
    IN v_subscription SMALLINT, IN v_FinancialsTable_Name VARCHAR(64))
BEGIN
  DECLARE v_company, v_fiscalyear BIGINT DEFAULT 0;
  SELECT companies_id, fiscalyear_id INTO v_company, v_fiscalyear FROM coa WHERE coa_id = v_coa_id;
  CALL proc_accEntries_Collect(v_company, v_fiscalyear, v_dt_to, V_GL, v_Inventory, v_FinancialsTable_Name);
  DELETE FROM tmp_acctrialclosingbalonly WHERE User_Id = v_UserId;
  INSERT INTO tmp_acctrialclosingbalonly (coa_id, currency_id, tag_id, Balance, User_Id)
  SELECT coa_id, currency_id, 0, SUM(amount), v_UserId FROM tt_accentries WHERE coa_id = v_coa_id GROUP BY coa_id, currency_id;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT coa_id, currency_id, Balance AS balance FROM tmp_acctrialclosingbalonly WHERE User_Id = v_UserId;
  END IF;
END $$


-- The party ledger of the subscription screen (Frm_Subscription.Show_PartyLedger): the ledger of
-- the account(s) in v_coa_id from v_dt_from to v_dt_to handed back as a result set (its opening
-- line OB = 'OB', then the entries; Dated, OB, vno, open_amount are read). It takes no user id,
-- so the rows are built under this connection's own key and removed again.
DROP PROCEDURE IF EXISTS proc_accledger $$
CREATE PROCEDURE proc_accledger(IN v_coa_id TEXT, IN v_dt_from DATETIME, IN v_dt_to DATETIME, IN v_Detailed INT)
BEGIN
  DECLARE v_key BIGINT DEFAULT -CONNECTION_ID();
  CALL proc_accLedger_Multicurrency(v_coa_id, v_dt_from, v_dt_to, v_Detailed, 0, v_key);
  DELETE FROM tmp_accledger WHERE user_id = v_key;
END $$

-- The ledger of the account(s) listed in v_coa_id (comma separated) from their company's own
-- settings -> tmp_accledger for v_UserId; the cheque and complaint screens' party ledger reads
-- the result set (v_InsertIntoTempTable = 0).
DROP PROCEDURE IF EXISTS proc_accLedger_Multicurrency $$
CREATE PROCEDURE proc_accLedger_Multicurrency(IN v_coa_id TEXT, IN v_dt_from DATETIME, IN v_dt_to DATETIME,
    IN v_Detailed INT, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT)
BEGIN
  DECLARE v_company, v_fiscalyear BIGINT DEFAULT 0;
  DECLARE v_gl, v_inventory SMALLINT DEFAULT 1;
  DECLARE v_table VARCHAR(64) DEFAULT '';
  SELECT coa.companies_id, coa.fiscalyear_id, c.GL_Included, c.Inventory_Included, c.FinancialsTable_Name
    INTO v_company, v_fiscalyear, v_gl, v_inventory, v_table
    FROM coa INNER JOIN companies c ON c.companies_id = coa.companies_id
   WHERE FIND_IN_SET(coa.coa_id, REPLACE(v_coa_id, ' ', '')) > 0 LIMIT 1;
  CALL proc_accLedger_Fill(v_coa_id, v_company, v_fiscalyear, v_dt_from, v_dt_to, v_InsertIntoTempTable, v_UserId,
    v_gl, v_inventory, v_table, 0);
END $$

-- Common.Show_PartyLedger, version 2: the same into tmp_accledger for v_UserId. v_SMA 'A' takes
-- every account of the company and year, any other value ('S') the account(s) in v_coa_id.
DROP PROCEDURE IF EXISTS proc_accLedger_Multicurrency_v2 $$
CREATE PROCEDURE proc_accLedger_Multicurrency_v2(IN v_coa_id TEXT, IN v_dt_from DATETIME, IN v_dt_to DATETIME,
    IN v_Detailed INT, IN v_SMA VARCHAR(5), IN v_UserId BIGINT)
BEGIN
  DECLARE v_company, v_fiscalyear BIGINT DEFAULT 0;
  DECLARE v_gl, v_inventory SMALLINT DEFAULT 1;
  DECLARE v_table VARCHAR(64) DEFAULT '';
  SELECT coa.companies_id, coa.fiscalyear_id, c.GL_Included, c.Inventory_Included, c.FinancialsTable_Name
    INTO v_company, v_fiscalyear, v_gl, v_inventory, v_table
    FROM coa INNER JOIN companies c ON c.companies_id = coa.companies_id
   WHERE FIND_IN_SET(coa.coa_id, REPLACE(v_coa_id, ' ', '')) > 0 LIMIT 1;
  CALL proc_accLedger_Fill(IF(v_SMA = 'A', '', v_coa_id), v_company, v_fiscalyear, v_dt_from, v_dt_to, 1, v_UserId,
    v_gl, v_inventory, v_table, 0);
END $$

-- The closing balance of the account(s) in v_coa_id at v_dt_to, handed back as a result set
-- (coa_id, currency_id, balance) whatever v_InsertIntoTempTable says: it takes no user id to keep
-- rows under, and each caller (the subscription screen's party balance) reads the rows.
DROP PROCEDURE IF EXISTS proc_acctrialClosingBalOnly $$
CREATE PROCEDURE proc_acctrialClosingBalOnly(IN v_coa_id TEXT, IN v_dt_to DATETIME, IN v_InsertIntoTempTable SMALLINT)
BEGIN
  DECLARE v_key BIGINT DEFAULT -CONNECTION_ID();
  CALL proc_acctrialClosingBalOnly_MultiCurrency(v_coa_id, v_dt_to, 0, v_key);
  DELETE FROM tmp_acctrialclosingbalonly WHERE User_Id = v_key;
END $$

-- rpt_TrialAcc (4/6 columns of the ticked accounts): opening, debits and credits of the accounts
-- in v_coa_id from v_dt_from to v_dt_to -> tmp_acctrial4col (and their entries -> tmp_acctrans)
-- for v_UserId.
DROP PROCEDURE IF EXISTS proc_acctrial4col_MultiCurrency $$
CREATE PROCEDURE proc_acctrial4col_MultiCurrency(IN v_coa_id TEXT, IN v_dt_to DATETIME,
    IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT, IN v_dt_from DATETIME)
BEGIN
  DECLARE v_company, v_fiscalyear BIGINT DEFAULT 0;
  DECLARE v_gl, v_inventory SMALLINT DEFAULT 1;
  DECLARE v_table VARCHAR(64) DEFAULT '';
  SELECT coa.companies_id, coa.fiscalyear_id, c.GL_Included, c.Inventory_Included, c.FinancialsTable_Name
    INTO v_company, v_fiscalyear, v_gl, v_inventory, v_table
    FROM coa INNER JOIN companies c ON c.companies_id = coa.companies_id
   WHERE FIND_IN_SET(coa.coa_id, REPLACE(v_coa_id, ' ', '')) > 0 LIMIT 1;
  CALL proc_accTrial4Col_Fill(v_company, v_fiscalyear, v_dt_from, v_dt_to, 1, v_UserId, v_gl, v_inventory, v_table, 0);
  DELETE FROM tmp_acctrial4col WHERE User_Id = v_UserId AND FIND_IN_SET(coa_id, REPLACE(v_coa_id, ' ', '')) = 0;
  DELETE FROM tmp_acctrans WHERE user_id = v_UserId AND FIND_IN_SET(coa_id, REPLACE(v_coa_id, ' ', '')) = 0;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT coa_id, currency_id, tag_id, Opening, Debit, Credit FROM tmp_acctrial4col WHERE User_Id = v_UserId;
  END IF;
END $$

-- rpt_TrialAcc, closing balances with heads: after proc_acctrialClosingBalOnly_MultiCurrency_all,
-- each head account (coa.head_coaid) of the company and year gets in tmp_acctrialclosingbalonly
-- the sum of the balances of all the accounts under it, per currency and user; rows of the heads
-- made before are replaced.
DROP PROCEDURE IF EXISTS proc_acctrialClosingBalOnly_MultiCurrency_All_Coaheadbal_Update $$
CREATE PROCEDURE proc_acctrialClosingBalOnly_MultiCurrency_All_Coaheadbal_Update(IN v_companyid TEXT, IN v_fiscalyearid TEXT)
BEGIN
  DELETE t FROM tmp_acctrialclosingbalonly t
   WHERE t.coa_id IN (SELECT head_coaid FROM coa WHERE companies_id = v_companyid AND fiscalyear_id = v_fiscalyearid);
  INSERT INTO tmp_acctrialclosingbalonly (coa_id, currency_id, tag_id, Balance, User_Id)
  WITH RECURSIVE up (coa_id, head_id) AS (
    SELECT coa_id, head_coaid FROM coa
     WHERE companies_id = v_companyid AND fiscalyear_id = v_fiscalyearid AND head_coaid <> 0
    UNION ALL
    SELECT up.coa_id, h.head_coaid FROM up
     INNER JOIN coa h ON h.coa_id = up.head_id AND h.companies_id = v_companyid AND h.fiscalyear_id = v_fiscalyearid
     WHERE h.head_coaid <> 0 AND h.head_coaid <> h.coa_id)
  SELECT up.head_id, t.currency_id, 0, SUM(t.Balance), t.User_Id
    FROM tmp_acctrialclosingbalonly t INNER JOIN up ON up.coa_id = t.coa_id
   GROUP BY up.head_id, t.currency_id, t.User_Id;
END $$


DELIMITER ;

