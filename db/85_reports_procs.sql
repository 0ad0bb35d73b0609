-- Reports area: the stored procedures the report screens call. Each fills a per-user tmp_*
-- table (rows tagged with v_UserId, the user's earlier rows removed first) and, when
-- v_InsertIntoTempTable is 0, hands the rows back as a result set instead.
--
-- Account entries: amount > 0 is a debit, < 0 a credit. They come from
--   * the opening balance of each account (coa.open_amount on coa.open_date) and its opening
--     lines (coa_d, customer_opening),
--   * the vouchers (vouchers_m / vouchers_d) when v_gl = 1,
--   * the posting table the company names (companies.FinancialsTable_Name, where the invoice
--     screens post through proc_FinancialEntry) when v_inventory = 1.
-- Only accounts of the company and fiscal year asked for are counted.

-- The program's backup (mysqldump --routines, run as its database user, which create.sh makes)
-- must read the text of these procedures, which root defines; MariaDB 10 lets a user who is not
-- the definer do so with SELECT on mysql.proc.
GRANT SELECT ON mysql.proc TO 'dornemex'@'localhost', 'dornemex'@'127.0.0.1';

DELIMITER $$

-- Collects the account entries up to v_dt_to into the session table tt_accentries.
DROP PROCEDURE IF EXISTS proc_accEntries_Collect $$
CREATE PROCEDURE proc_accEntries_Collect(IN v_companyid TEXT, IN v_fiscalyearid TEXT, IN v_dt_to DATETIME,
    IN v_gl SMALLINT, IN v_inventory SMALLINT, IN v_FinancialsTable_Name VARCHAR(64))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS tt_accentries;
  CREATE TEMPORARY TABLE tt_accentries (
    coa_id int NOT NULL, currency_id int NOT NULL, tag_id int NOT NULL, dated datetime NULL,
    amount decimal(18,4) NOT NULL, posted int NOT NULL,
    vouchertype_id int NOT NULL DEFAULT 0, m_id bigint NOT NULL DEFAULT 0, d_id bigint NOT NULL DEFAULT 0,
    vno varchar(50) NOT NULL DEFAULT '', narration varchar(500) NOT NULL DEFAULT '',
    KEY (coa_id)) ENGINE=MEMORY;

  INSERT INTO tt_accentries (coa_id, currency_id, tag_id, dated, amount, posted, narration)
  SELECT coa.coa_id, coa.currency_id, 0, coa.open_date, coa.open_amount, 1, 'Opening balance'
    FROM coa
   WHERE coa.companies_id = v_companyid AND coa.fiscalyear_id = v_fiscalyearid
     AND coa.open_amount <> 0 AND (coa.open_date IS NULL OR coa.open_date <= v_dt_to);

  -- the opening lines kept per currency and tag (Frm_COA: coa_d) and per customer (Frm_Customers3:
  -- customer_opening, on the customer's account)
  INSERT INTO tt_accentries (coa_id, currency_id, tag_id, dated, amount, posted, narration)
  SELECT d.coa_id, d.currency_id, d.tag_id, coa.open_date, d.open_amount, 1, 'Opening balance'
    FROM coa_d d INNER JOIN coa ON coa.coa_id = d.coa_id
   WHERE coa.companies_id = v_companyid AND coa.fiscalyear_id = v_fiscalyearid
     AND (coa.open_date IS NULL OR coa.open_date <= v_dt_to);
  INSERT INTO tt_accentries (coa_id, currency_id, tag_id, dated, amount, posted, narration)
  SELECT coa.coa_id, o.currency_id, 0, o.open_date, o.open_amount, 1, 'Opening balance'
    FROM customer_opening o INNER JOIN customers c ON c.customer_id = o.customer_Id
    INNER JOIN coa ON coa.coa_id = c.customer_coaid
   WHERE coa.companies_id = v_companyid AND coa.fiscalyear_id = v_fiscalyearid
     AND (o.open_date IS NULL OR o.open_date <= v_dt_to);

  IF v_gl = 1 THEN
    INSERT INTO tt_accentries (coa_id, currency_id, tag_id, dated, amount, posted, vouchertype_id, m_id, d_id, vno, narration)
    SELECT d.coa_id, d.currency_id, d.tag_id, m.dated, d.amount, m.posted, m.vouchertype_id, m.voucher_id,
           d.voucher_id2, CONCAT(m.vno_prefix, m.display_id, IF(m.vno_suffix = 0, '', m.vno_suffix)), d.narration
      FROM vouchers_d d
      INNER JOIN vouchers_m m ON m.voucher_id = d.voucher_id
      INNER JOIN coa ON coa.coa_id = d.coa_id
     WHERE coa.companies_id = v_companyid AND coa.fiscalyear_id = v_fiscalyearid
       AND m.dated <= v_dt_to;
  END IF;

  IF v_inventory = 1 AND IFNULL(v_FinancialsTable_Name, '') <> '' THEN
    SET @acc_sql = CONCAT('INSERT INTO tt_accentries (coa_id, currency_id, tag_id, dated, amount, posted, vouchertype_id, m_id, d_id, vno, narration) ',
      'SELECT f.coa_id, f.currency_Id, f.tag_id, f.Dated, f.Amount, 1, IFNULL(s.vouchertype_id, 0), f.m_id, 0, ',
      'IFNULL(s.display_id, f.m_id), f.Narration FROM `',
      REPLACE(v_FinancialsTable_Name, '`', ''), '` f INNER JOIN coa ON coa.coa_id = f.coa_id ',
      'LEFT JOIN saletax_m s ON s.saletaxm_id = f.m_id AND FLOOR(f.EntryType_Id) = 4 ',
      'WHERE coa.companies_id = ? AND coa.fiscalyear_id = ? AND f.Dated <= ?');
    SET @acc_company = v_companyid, @acc_fiscalyear = v_fiscalyearid, @acc_dt_to = v_dt_to;
    PREPARE acc_stmt FROM @acc_sql;
    EXECUTE acc_stmt USING @acc_company, @acc_fiscalyear, @acc_dt_to;
    DEALLOCATE PREPARE acc_stmt;
  END IF;
END $$

-- Closing balance of every account (and currency) at v_dt_to -> tmp_acctrialclosingbalonly.
DROP PROCEDURE IF EXISTS proc_acctrialClosingBalOnly_MultiCurrency_all_v4 $$
CREATE PROCEDURE proc_acctrialClosingBalOnly_MultiCurrency_all_v4(IN v_companyid TEXT, IN v_fiscalyearid TEXT,
    IN v_dt_to DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT,
    IN v_gl SMALLINT, IN v_inventory SMALLINT, IN v_subscription SMALLINT, IN v_FinancialsTable_Name VARCHAR(64))
BEGIN
  CALL proc_accEntries_Collect(v_companyid, v_fiscalyearid, v_dt_to, v_gl, v_inventory, v_FinancialsTable_Name);
  DELETE FROM tmp_acctrialclosingbalonly WHERE User_Id = v_UserId;
  INSERT INTO tmp_acctrialclosingbalonly (coa_id, currency_id, tag_id, Balance, User_Id)
  SELECT coa_id, currency_id, 0, SUM(amount), v_UserId FROM tt_accentries GROUP BY coa_id, currency_id;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT coa_id, currency_id, Balance FROM tmp_acctrialclosingbalonly WHERE User_Id = v_UserId;
  END IF;
END $$

-- The same from the company's own settings (all sources the company includes).
DROP PROCEDURE IF EXISTS proc_acctrialClosingBalOnly_MultiCurrency_all $$
CREATE PROCEDURE proc_acctrialClosingBalOnly_MultiCurrency_all(IN v_companyid TEXT, IN v_fiscalyearid TEXT,
    IN v_dt_to DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT)
BEGIN
  DECLARE v_gl, v_inventory, v_subscription SMALLINT DEFAULT 1;
  DECLARE v_table VARCHAR(64) DEFAULT '';
  SELECT GL_Included, Inventory_Included, Subscription_Included, FinancialsTable_Name
    INTO v_gl, v_inventory, v_subscription, v_table
    FROM companies WHERE companies_id = v_companyid;
  CALL proc_acctrialClosingBalOnly_MultiCurrency_all_v4(v_companyid, v_fiscalyearid, v_dt_to,
    v_InsertIntoTempTable, v_UserId, v_gl, v_inventory, v_subscription, v_table);
END $$

-- Closing balance per account, currency and tag -> tmp_acctrialclosingbalonly (tag_id set).
DROP PROCEDURE IF EXISTS proc_acctrialClosingBalOnly_MultiCurrency_all_tag $$
CREATE PROCEDURE proc_acctrialClosingBalOnly_MultiCurrency_all_tag(IN v_companyid TEXT, IN v_fiscalyearid TEXT,
    IN v_dt_to DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT)
BEGIN
  DECLARE v_gl, v_inventory SMALLINT DEFAULT 1;
  DECLARE v_table VARCHAR(64) DEFAULT '';
  SELECT GL_Included, Inventory_Included, FinancialsTable_Name INTO v_gl, v_inventory, v_table
    FROM companies WHERE companies_id = v_companyid;
  CALL proc_accEntries_Collect(v_companyid, v_fiscalyearid, v_dt_to, v_gl, v_inventory, v_table);
  DELETE FROM tmp_acctrialclosingbalonly WHERE User_Id = v_UserId;
  INSERT INTO tmp_acctrialclosingbalonly (coa_id, currency_id, tag_id, Balance, User_Id)
  SELECT coa_id, currency_id, tag_id, SUM(amount), v_UserId FROM tt_accentries GROUP BY coa_id, currency_id, tag_id;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT coa_id, currency_id, tag_id, Balance FROM tmp_acctrialclosingbalonly WHERE User_Id = v_UserId;
  END IF;
END $$

-- Opening (before v_dt_from), debits and credits (v_dt_from .. v_dt_to) of every account
-- -> tmp_acctrial4col; the layouts derive the closing and the 6 columns from them.
-- v_bytag = 1 keeps the tags apart.
DROP PROCEDURE IF EXISTS proc_accTrial4Col_Fill $$
CREATE PROCEDURE proc_accTrial4Col_Fill(IN v_companyid TEXT, IN v_fiscalyearid TEXT, IN v_dt_from DATETIME,
    IN v_dt_to DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT,
    IN v_gl SMALLINT, IN v_inventory SMALLINT, IN v_FinancialsTable_Name VARCHAR(64), IN v_bytag SMALLINT)
BEGIN
  CALL proc_accEntries_Collect(v_companyid, v_fiscalyearid, v_dt_to, v_gl, v_inventory, v_FinancialsTable_Name);
  DELETE FROM tmp_acctrial4col WHERE User_Id = v_UserId;
  INSERT INTO tmp_acctrial4col (coa_id, currency_id, tag_id, Opening, Debit, Credit, User_Id)
  SELECT coa_id, currency_id, IF(v_bytag = 1, tag_id, 0),
         SUM(IF(dated IS NULL OR dated < v_dt_from, amount, 0)),
         SUM(IF(dated >= v_dt_from AND amount > 0, amount, 0)),
         SUM(IF(dated >= v_dt_from AND amount < 0, -amount, 0)),
         v_UserId
    FROM tt_accentries GROUP BY coa_id, currency_id, IF(v_bytag = 1, tag_id, 0);
  -- the screens (dashboard, party balances) read the same figures as ob, dr and cr
  UPDATE tmp_acctrial4col SET ob = Opening, dr = Debit, cr = Credit WHERE User_Id = v_UserId;
  -- the period's entries themselves, for the layouts with detail
  DELETE FROM tmp_acctrans WHERE user_id = v_UserId;
  INSERT INTO tmp_acctrans (user_id, coa_id, currency_id, dated, vouchertype_id, voucher_id, vno, narration, amount)
  SELECT v_UserId, coa_id, currency_id, dated, vouchertype_id, m_id, vno, narration, amount
    FROM tt_accentries WHERE dated >= v_dt_from ORDER BY coa_id, dated, m_id;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT coa_id, currency_id, tag_id, Opening, Debit, Credit FROM tmp_acctrial4col WHERE User_Id = v_UserId;
  END IF;
END $$

DROP PROCEDURE IF EXISTS proc_accTrial4Col_Multicurrency_All_v4 $$
CREATE PROCEDURE proc_accTrial4Col_Multicurrency_All_v4(IN v_companyid TEXT, IN v_fiscalyearid TEXT,
    IN v_dt_from DATETIME, IN v_dt_to DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT,
    IN v_gl SMALLINT, IN v_inventory SMALLINT, IN v_subscription SMALLINT, IN v_FinancialsTable_Name VARCHAR(64))
BEGIN
  CALL proc_accTrial4Col_Fill(v_companyid, v_fiscalyearid, v_dt_from, v_dt_to, v_InsertIntoTempTable, v_UserId,
    v_gl, v_inventory, v_FinancialsTable_Name, 0);
END $$

DROP PROCEDURE IF EXISTS proc_accTrial4Col_Multicurrency_All_v4_Tag $$
CREATE PROCEDURE proc_accTrial4Col_Multicurrency_All_v4_Tag(IN v_companyid TEXT, IN v_fiscalyearid TEXT,
    IN v_dt_from DATETIME, IN v_dt_to DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT,
    IN v_gl SMALLINT, IN v_inventory SMALLINT, IN v_subscription SMALLINT, IN v_FinancialsTable_Name VARCHAR(64))
BEGIN
  CALL proc_accTrial4Col_Fill(v_companyid, v_fiscalyearid, v_dt_from, v_dt_to, v_InsertIntoTempTable, v_UserId,
    v_gl, v_inventory, v_FinancialsTable_Name, 1);
END $$

DROP PROCEDURE IF EXISTS proc_accTrial4Col_Multicurrency_All $$
CREATE PROCEDURE proc_accTrial4Col_Multicurrency_All(IN v_companyid TEXT, IN v_fiscalyearid TEXT,
    IN v_dt_from DATETIME, IN v_dt_to DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT)
BEGIN
  DECLARE v_gl, v_inventory SMALLINT DEFAULT 1;
  DECLARE v_table VARCHAR(64) DEFAULT '';
  SELECT GL_Included, Inventory_Included, FinancialsTable_Name INTO v_gl, v_inventory, v_table
    FROM companies WHERE companies_id = v_companyid;
  CALL proc_accTrial4Col_Fill(v_companyid, v_fiscalyearid, v_dt_from, v_dt_to, v_InsertIntoTempTable, v_UserId,
    v_gl, v_inventory, v_table, 0);
END $$

-- Month by month: for each account and each month from v_dt_from to v_dt_to, the balance
-- brought forward and the month's debits and credits -> tmp_acctrial4col_monthly.
DROP PROCEDURE IF EXISTS proc_accTrial4Col_Multicurrency_All_v4_Monthly $$
CREATE PROCEDURE proc_accTrial4Col_Multicurrency_All_v4_Monthly(IN v_companyid TEXT, IN v_fiscalyearid TEXT,
    IN v_dt_from DATETIME, IN v_dt_to DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT,
    IN v_gl SMALLINT, IN v_inventory SMALLINT, IN v_subscription SMALLINT, IN v_FinancialsTable_Name VARCHAR(64))
BEGIN
  DECLARE v_month DATE;
  DECLARE v_next DATE;
  CALL proc_accEntries_Collect(v_companyid, v_fiscalyearid, v_dt_to, v_gl, v_inventory, v_FinancialsTable_Name);
  DELETE FROM tmp_acctrial4col_monthly WHERE User_Id = v_UserId;
  SET v_month = DATE_SUB(DATE(v_dt_from), INTERVAL DAYOFMONTH(v_dt_from) - 1 DAY);
  WHILE v_month <= v_dt_to DO
    SET v_next = DATE_ADD(v_month, INTERVAL 1 MONTH);
    INSERT INTO tmp_acctrial4col_monthly (coa_id, currency_id, Month_Start, Opening, Debit, Credit, User_Id)
    SELECT coa_id, currency_id, v_month,
           SUM(IF(dated IS NULL OR dated < GREATEST(v_month, v_dt_from), amount, 0)),
           SUM(IF(dated >= GREATEST(v_month, v_dt_from) AND dated < v_next AND amount > 0, amount, 0)),
           SUM(IF(dated >= GREATEST(v_month, v_dt_from) AND dated < v_next AND amount < 0, -amount, 0)),
           v_UserId
      FROM tt_accentries GROUP BY coa_id, currency_id;
    SET v_month = v_next;
  END WHILE;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT coa_id, currency_id, Month_Start, Opening, Debit, Credit FROM tmp_acctrial4col_monthly WHERE User_Id = v_UserId;
  END IF;
END $$

-- Rpt_PnL_Poultry: the day's purchases, sales and sale returns (quantity and amount of the
-- invoice lines of the three vouchertypes) and the expenses posted to accounts of the expense
-- account type, and the gross profit: sales - returns - purchases - expenses.
DROP PROCEDURE IF EXISTS proc_PoultryPnL $$
CREATE PROCEDURE proc_PoultryPnL(IN v_dt_from DATETIME, IN v_dt_to DATETIME, IN v_companyid BIGINT,
    IN v_fiscalyearid BIGINT, IN v_PurchaseVoucherTypeId BIGINT, IN v_SaleVoucherTypeId BIGINT,
    IN v_SaleReturnVoucherTypeId BIGINT, IN v_ExpenseCoaTypeId BIGINT, IN v_UserId BIGINT,
    IN V_GL BIGINT, IN v_Inventory BIGINT, IN v_subscription BIGINT, IN v_FinancialsTable_Name VARCHAR(64))
BEGIN
  DECLARE v_expenses DECIMAL(18,4) DEFAULT 0;
  CALL proc_accEntries_Collect(v_companyid, v_fiscalyearid, v_dt_to, V_GL, v_Inventory, v_FinancialsTable_Name);
  SELECT IFNULL(SUM(e.amount), 0) INTO v_expenses
    FROM tt_accentries e INNER JOIN coa ON coa.coa_id = e.coa_id
   WHERE coa.coatype_id = v_ExpenseCoaTypeId AND e.dated >= v_dt_from;

  DELETE FROM tmp_poultrypnlm WHERE User_Id = v_UserId;
  INSERT INTO tmp_poultrypnlm (User_Id, dated, Purchase_Qty, Purchase_Amount, Sale_Qty, Sale_Amount,
                               SaleReturn_Qty, SaleReturn_Amount, Expenses)
  SELECT v_UserId, DATE(v_dt_from),
         IFNULL(SUM(IF(m.vouchertype_id = v_PurchaseVoucherTypeId, d.qty * d.unit_equalto, 0)), 0),
         IFNULL(SUM(IF(m.vouchertype_id = v_PurchaseVoucherTypeId, d.amount, 0)), 0),
         IFNULL(SUM(IF(m.vouchertype_id = v_SaleVoucherTypeId, d.qty * d.unit_equalto, 0)), 0),
         IFNULL(SUM(IF(m.vouchertype_id = v_SaleVoucherTypeId, d.amount, 0)), 0),
         IFNULL(SUM(IF(m.vouchertype_id = v_SaleReturnVoucherTypeId, d.qty * d.unit_equalto, 0)), 0),
         IFNULL(SUM(IF(m.vouchertype_id = v_SaleReturnVoucherTypeId, d.amount, 0)), 0),
         v_expenses
    FROM saletax_m m INNER JOIN saletax_d d ON d.saletaxm_id = m.saletaxm_id
   WHERE m.companies_id = v_companyid AND m.fiscalyear_id = v_fiscalyearid
     AND m.dated BETWEEN v_dt_from AND v_dt_to
     AND m.vouchertype_id IN (v_PurchaseVoucherTypeId, v_SaleVoucherTypeId, v_SaleReturnVoucherTypeId);
  UPDATE tmp_poultrypnlm SET GrossProfit = Sale_Amount - SaleReturn_Amount - Purchase_Amount - Expenses
   WHERE User_Id = v_UserId;
END $$

-- Account ledger -> tmp_accledger: for each account an opening line (OB = 'OB': the balance
-- before v_dt_from) and then every entry from v_dt_from to v_dt_to in date order, with the
-- running balance. v_coa_ids: a comma separated list of account ids, or '' for all accounts of
-- the company and year. Zero entries are kept only when v_ZeroTransInclude = 1.
DROP PROCEDURE IF EXISTS proc_accLedger_Fill $$
CREATE PROCEDURE proc_accLedger_Fill(IN v_coa_ids TEXT, IN v_companyid BIGINT, IN v_fiscalyearid BIGINT,
    IN v_dt_from DATETIME, IN v_dt_to DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT,
    IN v_gl SMALLINT, IN v_inventory SMALLINT, IN v_FinancialsTable_Name VARCHAR(64), IN v_ZeroTransInclude SMALLINT)
BEGIN
  CALL proc_accEntries_Collect(v_companyid, v_fiscalyearid, v_dt_to, v_gl, v_inventory, v_FinancialsTable_Name);
  IF v_coa_ids <> '' THEN
    DELETE FROM tt_accentries WHERE FIND_IN_SET(coa_id, REPLACE(v_coa_ids, ' ', '')) = 0;
  END IF;
  DELETE FROM tmp_accledger WHERE user_id = v_UserId;
  INSERT INTO tmp_accledger (user_id, coa_id, currency_id, Dated, Vouchertype_Id, OB, vno, voucher_id, voucher_id2, narration, open_amount, debit, credit, balance)
  SELECT v_UserId, coa_id, currency_id, dated, vouchertype_id, OB, vno, m_id, d_id, narration, amount,
         IF(amount > 0, amount, 0), IF(amount < 0, -amount, 0),
         SUM(amount) OVER (PARTITION BY coa_id, currency_id ORDER BY OB DESC, dated, m_id, d_id ROWS UNBOUNDED PRECEDING)
    FROM (SELECT coa_id, currency_id, v_dt_from AS dated, 0 AS vouchertype_id, 'OB' AS OB, '' AS vno, 0 AS m_id, 0 AS d_id,
                 'Opening balance' AS narration, SUM(amount) AS amount
            FROM tt_accentries WHERE dated IS NULL OR dated < v_dt_from GROUP BY coa_id, currency_id
          UNION ALL
          SELECT coa_id, currency_id, dated, vouchertype_id, '', vno, m_id, d_id, narration, amount
            FROM tt_accentries WHERE dated >= v_dt_from AND (amount <> 0 OR v_ZeroTransInclude = 1)) x;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT * FROM tmp_accledger WHERE user_id = v_UserId ORDER BY coa_id, currency_id, OB DESC, Dated, voucher_id, voucher_id2;
  END IF;
END $$

DROP PROCEDURE IF EXISTS proc_accLedger_Multicurrency_SingleAcc_v4 $$
CREATE PROCEDURE proc_accLedger_Multicurrency_SingleAcc_v4(IN v_coa_id TEXT, IN v_dt_to DATETIME,
    IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT, IN v_dt_from DATETIME, IN v_Detailed BIGINT,
    IN v_gl SMALLINT, IN v_inventory SMALLINT, IN v_subscription SMALLINT, IN v_FinancialsTable_Name VARCHAR(64),
    IN v_ZeroTransInclude SMALLINT)
BEGIN
  DECLARE v_company, v_fiscalyear BIGINT DEFAULT 0;
  SELECT companies_id, fiscalyear_id INTO v_company, v_fiscalyear FROM coa WHERE coa_id = v_coa_id;
  CALL proc_accLedger_Fill(v_coa_id, v_company, v_fiscalyear, v_dt_from, v_dt_to, v_InsertIntoTempTable, v_UserId,
    v_gl, v_inventory, v_FinancialsTable_Name, v_ZeroTransInclude);
END $$

DROP PROCEDURE IF EXISTS proc_accLedger_Multicurrency_v4 $$
CREATE PROCEDURE proc_accLedger_Multicurrency_v4(IN v_coa_id TEXT, IN v_companyid BIGINT, IN v_fiscalyearid BIGINT,
    IN v_dt_to DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT, IN v_dt_from DATETIME, IN v_Detailed BIGINT,
    IN v_gl SMALLINT, IN v_inventory SMALLINT, IN v_subscription SMALLINT, IN v_FinancialsTable_Name VARCHAR(64),
    IN v_ZeroTransInclude SMALLINT)
BEGIN
  CALL proc_accLedger_Fill(v_coa_id, v_companyid, v_fiscalyearid, v_dt_from, v_dt_to, v_InsertIntoTempTable, v_UserId,
    v_gl, v_inventory, v_FinancialsTable_Name, v_ZeroTransInclude);
END $$

DROP PROCEDURE IF EXISTS proc_accLedger_Multicurrency_All_v4 $$
CREATE PROCEDURE proc_accLedger_Multicurrency_All_v4(IN v_companyid BIGINT, IN v_fiscalyearid BIGINT,
    IN v_dt_to DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT, IN v_dt_from DATETIME, IN v_Detailed BIGINT,
    IN v_gl SMALLINT, IN v_inventory SMALLINT, IN v_subscription SMALLINT, IN v_FinancialsTable_Name VARCHAR(64),
    IN v_ZeroTransInclude SMALLINT)
BEGIN
  CALL proc_accLedger_Fill('', v_companyid, v_fiscalyearid, v_dt_from, v_dt_to, v_InsertIntoTempTable, v_UserId,
    v_gl, v_inventory, v_FinancialsTable_Name, v_ZeroTransInclude);
END $$

-- Closing balances of the accounts listed in v_coa_id at v_dt_to (the SMS of balances reads the
-- result set when v_InsertIntoTempTable = 0).
DROP PROCEDURE IF EXISTS proc_acctrialClosingBalOnly_MultiCurrency $$
CREATE PROCEDURE proc_acctrialClosingBalOnly_MultiCurrency(IN v_coa_id TEXT, IN v_dt_to DATETIME,
    IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT)
BEGIN
  DECLARE v_company, v_fiscalyear BIGINT DEFAULT 0;
  DECLARE v_gl, v_inventory SMALLINT DEFAULT 1;
  DECLARE v_table VARCHAR(64) DEFAULT '';
  SELECT coa.companies_id, coa.fiscalyear_id, c.GL_Included, c.Inventory_Included, c.FinancialsTable_Name
    INTO v_company, v_fiscalyear, v_gl, v_inventory, v_table
    FROM coa INNER JOIN companies c ON c.companies_id = coa.companies_id
   WHERE FIND_IN_SET(coa.coa_id, REPLACE(v_coa_id, ' ', '')) > 0 LIMIT 1;
  CALL proc_accEntries_Collect(v_company, v_fiscalyear, v_dt_to, v_gl, v_inventory, v_table);
  DELETE FROM tmp_acctrialclosingbalonly WHERE User_Id = v_UserId;
  INSERT INTO tmp_acctrialclosingbalonly (coa_id, currency_id, tag_id, Balance, User_Id)
  SELECT coa_id, currency_id, 0, SUM(amount), v_UserId FROM tt_accentries
   WHERE FIND_IN_SET(coa_id, REPLACE(v_coa_id, ' ', '')) > 0 GROUP BY coa_id, currency_id;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT coa_id, currency_id, Balance AS balance FROM tmp_acctrialclosingbalonly WHERE User_Id = v_UserId;
  END IF;
END $$

-- 4/6-column balances for the layout that groups the parties by their representative (the
-- layout reads the rep of each party from customers): the same rows as
-- proc_accTrial4Col_Multicurrency_All.
DROP PROCEDURE IF EXISTS proc_accTrial4Col_Multicurrency_All_rep $$
CREATE PROCEDURE proc_accTrial4Col_Multicurrency_All_rep(IN v_companyid TEXT, IN v_fiscalyearid TEXT,
    IN v_dt_to DATETIME, IN v_dt_from DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT)
BEGIN
  CALL proc_accTrial4Col_Multicurrency_All(v_companyid, v_fiscalyearid, v_dt_from, v_dt_to, v_InsertIntoTempTable, v_UserId);
END $$

-- One account's ledger from its company's own settings; the bill-wise ledger layouts
-- (Dsr_LedgerCustBill) read its result set (v_InsertIntoTempTable = 0).
DROP PROCEDURE IF EXISTS proc_accLedger_Multicurrency_SingleAcc $$
CREATE PROCEDURE proc_accLedger_Multicurrency_SingleAcc(IN v_coa_id TEXT, IN v_dt_from DATETIME, IN v_dt_to DATETIME,
    IN v_Detailed INT, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT)
BEGIN
  DECLARE v_company, v_fiscalyear BIGINT DEFAULT 0;
  DECLARE v_gl, v_inventory SMALLINT DEFAULT 1;
  DECLARE v_table VARCHAR(64) DEFAULT '';
  SELECT coa.companies_id, coa.fiscalyear_id, c.GL_Included, c.Inventory_Included, c.FinancialsTable_Name
    INTO v_company, v_fiscalyear, v_gl, v_inventory, v_table
    FROM coa INNER JOIN companies c ON c.companies_id = coa.companies_id WHERE coa.coa_id = v_coa_id;
  CALL proc_accLedger_Fill(v_coa_id, v_company, v_fiscalyear, v_dt_from, v_dt_to, v_InsertIntoTempTable, v_UserId,
    v_gl, v_inventory, v_table, 0);
END $$

-- rpt_LedgerStock3: the stock ledger of the items listed in v_itemid (comma separated) from the
-- company's stock table: per item (and location) an opening line with the quantity before
-- v_dt_from, then each movement up to v_dt_to with the running quantity and its invoice's party;
-- with v_ShowValue = 1 the values (qty x rate) too. v_LocationId 0 and v_serial '' take all.
DROP PROCEDURE IF EXISTS proc_stkLedgerSerial_v3 $$
CREATE PROCEDURE proc_stkLedgerSerial_v3(IN v_companyid INT, IN v_fiscalyearid INT, IN v_LocationId BIGINT,
    IN v_itemid TEXT, IN v_serial VARCHAR(100), IN v_dt_from DATETIME, IN v_dt_to DATETIME,
    IN v_InsertIntoTempTable INT, IN v_UserId INT, IN v_StocksTable_Name VARCHAR(64), IN v_ShowValue INT)
BEGIN
  DROP TEMPORARY TABLE IF EXISTS tt_stkentries;
  CREATE TEMPORARY TABLE tt_stkentries (item_id int, locationd_id int, m_id bigint, d_id bigint, vouchertype_id int,
    dated datetime, qty decimal(18,4), rate decimal(18,4), serial varchar(100)) ENGINE=MEMORY;
  SET @stk_sql = CONCAT('INSERT INTO tt_stkentries SELECT item_id, locationd_id, m_id, d_id, vouchertype_id, dated, qty, rate, serial FROM `',
    REPLACE(v_StocksTable_Name, '`', ''), '` WHERE companies_id = ? AND fiscalyear_id = ? AND dated <= ? ',
    'AND FIND_IN_SET(item_id, ?) > 0 AND (? = 0 OR locationd_id = ?) AND (? = '''' OR serial = ?)');
  SET @stk_company = v_companyid, @stk_fiscalyear = v_fiscalyearid, @stk_dt_to = v_dt_to,
      @stk_items = REPLACE(v_itemid, ' ', ''), @stk_location = v_LocationId, @stk_serial = IFNULL(v_serial, '');
  PREPARE stk_stmt FROM @stk_sql;
  EXECUTE stk_stmt USING @stk_company, @stk_fiscalyear, @stk_dt_to, @stk_items, @stk_location, @stk_location, @stk_serial, @stk_serial;
  DEALLOCATE PREPARE stk_stmt;

  DELETE FROM tmp_stkledgerserial WHERE user_id = v_UserId;
  INSERT INTO tmp_stkledgerserial (user_id, item_id, locationd_id, saletaxM_id, vouchertype_id, dated, OB, serial, QtyC, qty_in, qty_out, balance, rate, value_in, value_out)
  SELECT v_UserId, item_id, locationd_id, m_id, vouchertype_id, dated, OB, serial, qty, IF(qty > 0, qty, 0), IF(qty < 0, -qty, 0),
         SUM(qty) OVER (PARTITION BY item_id, locationd_id ORDER BY OB DESC, dated, m_id, d_id ROWS UNBOUNDED PRECEDING),
         IF(v_ShowValue = 1, rate, 0), IF(v_ShowValue = 1 AND value > 0, value, 0), IF(v_ShowValue = 1 AND value < 0, -value, 0)
    FROM (SELECT item_id, locationd_id, 0 AS m_id, 0 AS d_id, 0 AS vouchertype_id, v_dt_from AS dated, 'OB' AS OB, '' AS serial,
                 SUM(qty) AS qty, 0 AS rate, SUM(qty * rate) AS value
            FROM tt_stkentries WHERE dated < v_dt_from GROUP BY item_id, locationd_id
          UNION ALL
          SELECT item_id, locationd_id, m_id, d_id, vouchertype_id, dated, '', serial, qty, rate, qty * rate
            FROM tt_stkentries WHERE dated >= v_dt_from) x;
  UPDATE tmp_stkledgerserial t INNER JOIN saletax_m m ON m.saletaxm_id = t.saletaxM_id AND m.vouchertype_id = t.vouchertype_id
    LEFT JOIN customers c ON c.customer_id = m.customer_id
     SET t.customer_id = m.customer_id, t.customer_name = IFNULL(c.customer_name, '') WHERE t.user_id = v_UserId AND t.OB = '';
  IF v_InsertIntoTempTable = 0 THEN
    SELECT * FROM tmp_stkledgerserial WHERE user_id = v_UserId ORDER BY item_id, locationd_id, OB DESC, dated;
  END IF;
END $$

-- Rpt_ContractProduction: the invoice lines of the parties of v_party_VouchertypeId (the
-- processing departments) for the six materials of the setup row, as one column per material:
-- line by line (proc_ProdDeptLedger) or summed per party (proc_ProdDeptBalance).
DROP PROCEDURE IF EXISTS proc_ProdDeptLedger $$
CREATE PROCEDURE proc_ProdDeptLedger(IN v_companyid BIGINT, IN v_fiscalyearid BIGINT, IN v_UserId BIGINT,
    IN v_party_VouchertypeId BIGINT, IN v_RawMaterial01_ItemId BIGINT, IN v_RawMaterial02_ItemId BIGINT,
    IN v_FinishedMaterial01_ItemId BIGINT, IN v_FinishedMaterial02_ItemId BIGINT,
    IN v_FinishedMaterial03_ItemId BIGINT, IN v_FinishedMaterial04_ItemId BIGINT)
BEGIN
  DELETE FROM tmp_proddeptledger WHERE User_Id = v_UserId;
  INSERT INTO tmp_proddeptledger (User_Id, customer_id, customer_name, saletaxm_id, display_id, vouchertype_id, dated,
      RawMaterial01_Qty, RawMaterial02_Qty, FinishedMaterial01_Qty, FinishedMaterial02_Qty, FinishedMaterial03_Qty, FinishedMaterial04_Qty)
  SELECT v_UserId, c.customer_id, c.customer_name, m.saletaxm_id, m.display_id, m.vouchertype_id, m.dated,
         SUM(IF(d.item_id = v_RawMaterial01_ItemId, d.qty * d.unit_equalto, 0)),
         SUM(IF(d.item_id = v_RawMaterial02_ItemId, d.qty * d.unit_equalto, 0)),
         SUM(IF(d.item_id = v_FinishedMaterial01_ItemId, d.qty * d.unit_equalto, 0)),
         SUM(IF(d.item_id = v_FinishedMaterial02_ItemId, d.qty * d.unit_equalto, 0)),
         SUM(IF(d.item_id = v_FinishedMaterial03_ItemId, d.qty * d.unit_equalto, 0)),
         SUM(IF(d.item_id = v_FinishedMaterial04_ItemId, d.qty * d.unit_equalto, 0))
    FROM saletax_m m
    INNER JOIN saletax_d d ON d.saletaxm_id = m.saletaxm_id
    INNER JOIN customers c ON c.customer_id = m.customer_id
   WHERE m.companies_id = v_companyid AND m.fiscalyear_id = v_fiscalyearid AND c.vouchertype_id = v_party_VouchertypeId
     AND d.item_id IN (v_RawMaterial01_ItemId, v_RawMaterial02_ItemId, v_FinishedMaterial01_ItemId,
                       v_FinishedMaterial02_ItemId, v_FinishedMaterial03_ItemId, v_FinishedMaterial04_ItemId)
   GROUP BY c.customer_id, m.saletaxm_id
   ORDER BY c.customer_name, m.dated, m.display_id;
END $$

DROP PROCEDURE IF EXISTS proc_ProdDeptBalance $$
CREATE PROCEDURE proc_ProdDeptBalance(IN v_companyid BIGINT, IN v_fiscalyearid BIGINT, IN v_UserId BIGINT,
    IN v_party_VouchertypeId BIGINT, IN v_RawMaterial01_ItemId BIGINT, IN v_RawMaterial02_ItemId BIGINT,
    IN v_FinishedMaterial01_ItemId BIGINT, IN v_FinishedMaterial02_ItemId BIGINT,
    IN v_FinishedMaterial03_ItemId BIGINT, IN v_FinishedMaterial04_ItemId BIGINT)
BEGIN
  CALL proc_ProdDeptLedger(v_companyid, v_fiscalyearid, v_UserId, v_party_VouchertypeId, v_RawMaterial01_ItemId,
    v_RawMaterial02_ItemId, v_FinishedMaterial01_ItemId, v_FinishedMaterial02_ItemId, v_FinishedMaterial03_ItemId,
    v_FinishedMaterial04_ItemId);
  DELETE FROM tmp_proddeptbalance WHERE User_Id = v_UserId;
  INSERT INTO tmp_proddeptbalance (User_Id, customer_id, customer_name, RawMaterial01_Qty, RawMaterial02_Qty,
      FinishedMaterial01_Qty, FinishedMaterial02_Qty, FinishedMaterial03_Qty, FinishedMaterial04_Qty)
  SELECT v_UserId, customer_id, customer_name, SUM(RawMaterial01_Qty), SUM(RawMaterial02_Qty), SUM(FinishedMaterial01_Qty),
         SUM(FinishedMaterial02_Qty), SUM(FinishedMaterial03_Qty), SUM(FinishedMaterial04_Qty)
    FROM tmp_proddeptledger WHERE User_Id = v_UserId GROUP BY customer_id, customer_name;
END $$

-- rpt_TravelReport, pending layouts: every line of the invoices of v_vouchertype_id with the
-- quantity delivered against it (the lines that name it in DcD_id, counted negative) and the
-- balance -> tmp_pendingtrans (as Common.Pending_TransQry computes it for the pending screen).
DROP PROCEDURE IF EXISTS proc_pendingtrans $$
CREATE PROCEDURE proc_pendingtrans(IN v_company_id BIGINT, IN v_fiscalyear_id BIGINT, IN v_vouchertype_id BIGINT, IN v_user_id BIGINT)
BEGIN
  DELETE FROM tmp_pendingtrans WHERE user_id = v_user_id;
  INSERT INTO tmp_pendingtrans (saletaxd_id, item_id, qty, delivered_qty, bal_qty, user_id)
  SELECT d.saletaxd_id, d.item_id, d.qty, -IFNULL(x.delivered, 0), d.qty - IFNULL(x.delivered, 0), v_user_id
    FROM saletax_m m
    INNER JOIN saletax_d d ON d.saletaxm_id = m.saletaxm_id
    LEFT JOIN (SELECT d1.DcD_id, SUM(ABS(d1.qty)) AS delivered
                 FROM saletax_d d1 INNER JOIN saletax_m m1 ON m1.saletaxm_id = d1.saletaxm_id
                WHERE m1.companies_id = v_company_id AND m1.fiscalyear_id = v_fiscalyear_id AND d1.DcD_id <> 0
                GROUP BY d1.DcD_id) x ON x.DcD_id = d.saletaxd_id
   WHERE m.companies_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id AND m.vouchertype_id = v_vouchertype_id
   ORDER BY m.display_id, d.seq_id;
END $$

-- The job-wise pending layout reads the same rows (it groups them by the invoice's job).
DROP PROCEDURE IF EXISTS proc_pendingtrans_job $$
CREATE PROCEDURE proc_pendingtrans_job(IN v_company_id BIGINT, IN v_fiscalyear_id BIGINT, IN v_vouchertype_id BIGINT, IN v_user_id BIGINT)
BEGIN
  CALL proc_pendingtrans(v_company_id, v_fiscalyear_id, v_vouchertype_id, v_user_id);
END $$

-- rpt_TravelReport, import landed cost: each line of the import invoices (v_import_vouchertype_id)
-- with its share, by amount, of the service invoices (v_serices_vouchertype_id: freight, duty,
-- clearing) raised against that import (saletax_m.against_mid) -> tmp_importtrans.
DROP PROCEDURE IF EXISTS proc_importTrans $$
CREATE PROCEDURE proc_importTrans(IN v_company_id BIGINT, IN v_fiscalyear_id BIGINT, IN v_import_vouchertype_id BIGINT,
    IN v_serices_vouchertype_id BIGINT, IN v_user_id BIGINT)
BEGIN
  DELETE FROM tmp_importtrans WHERE user_id = v_user_id;
  INSERT INTO tmp_importtrans (user_id, saletaxm_id, saletaxd_id, item_id, qty, amount)
  SELECT v_user_id, m.saletaxm_id, d.saletaxd_id, d.item_id, d.qty, d.amount
    FROM saletax_m m INNER JOIN saletax_d d ON d.saletaxm_id = m.saletaxm_id
   WHERE m.companies_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id AND m.vouchertype_id = v_import_vouchertype_id;
  UPDATE tmp_importtrans t
    INNER JOIN (SELECT saletaxm_id, SUM(amount) AS total FROM tmp_importtrans WHERE user_id = v_user_id GROUP BY saletaxm_id) imp
            ON imp.saletaxm_id = t.saletaxm_id
    INNER JOIN (SELECT sm.against_mid, SUM(sd.amount) AS services
                  FROM saletax_m sm INNER JOIN saletax_d sd ON sd.saletaxm_id = sm.saletaxm_id
                 WHERE sm.companies_id = v_company_id AND sm.fiscalyear_id = v_fiscalyear_id
                   AND sm.vouchertype_id = v_serices_vouchertype_id GROUP BY sm.against_mid) srv
            ON srv.against_mid = t.saletaxm_id
     SET t.services_amount = IF(imp.total = 0, 0, srv.services * t.amount / imp.total)
   WHERE t.user_id = v_user_id;
  UPDATE tmp_importtrans SET landed_cost = amount + services_amount WHERE user_id = v_user_id;
END $$

-- rpt_UpdateCost_Seq, income statement from v_StartDate to v_EndDate: the accounts of the
-- income and expense account types of the screen's vouchertype_reversestock row, as details
-- under three heads (1 income, 2 other income, 3 expenses; a credit balance is a gain) and the
-- net gain or loss (head 16) -> tmp_netgainlossm / tmp_netgainlossd. v_gl and v_inventory say
-- whether the vouchers and the posting table count.
DROP PROCEDURE IF EXISTS Proc_NetGainLoss_GLInventory $$
CREATE PROCEDURE Proc_NetGainLoss_GLInventory(IN v_StartDate DATETIME, IN v_EndDate DATETIME, IN v_vouchertypeid BIGINT,
    IN v_fiscalyearid BIGINT, IN v_companyid BIGINT, IN v_InsertIntoTempTable BIGINT, IN v_userid BIGINT,
    IN v_gl BIGINT, IN v_inventory BIGINT, IN v_FinancialsTable_Name VARCHAR(64))
BEGIN
  DECLARE v_income1, v_income2, v_expense INT DEFAULT 0;
  SELECT Income1_CoaTypeId, Income2_CoaTypeId, Expence_CoaTypeId INTO v_income1, v_income2, v_expense
    FROM vouchertype_reversestock
   WHERE vouchertype_id = v_vouchertypeid AND Company_Id = v_companyid AND FiscalYear_Id = v_fiscalyearid LIMIT 1;
  CALL proc_accEntries_Collect(v_companyid, v_fiscalyearid, v_EndDate, v_gl, v_inventory, v_FinancialsTable_Name);

  DELETE d FROM tmp_netgainlossd d WHERE d.v_userid = v_userid;
  DELETE m FROM tmp_netgainlossm m WHERE m.v_userid = v_userid;
  INSERT INTO tmp_netgainlossd (NetGainLossM_Id, coa_id, Name, Result, v_userid)
  SELECT CASE coa.coatype_id WHEN v_income1 THEN 1 WHEN v_income2 THEN 2 ELSE 3 END,
         coa.coa_id, coa.coa_name, -SUM(e.amount), v_userid
    FROM tt_accentries e INNER JOIN coa ON coa.coa_id = e.coa_id
   WHERE e.dated >= v_StartDate AND coa.coatype_id IN (v_income1, v_income2, v_expense) AND coa.coatype_id <> 0
   GROUP BY coa.coa_id, coa.coa_name, coa.coatype_id;
  INSERT INTO tmp_netgainlossm (NetGainLossM_Id, Name, Result, v_userid) VALUES
    (1, 'Income', 0, v_userid), (2, 'Other income', 0, v_userid), (3, 'Expenses', 0, v_userid);
  UPDATE tmp_netgainlossm m
     SET m.Result = IFNULL((SELECT SUM(d.Result) FROM tmp_netgainlossd d
                             WHERE d.v_userid = m.v_userid AND d.NetGainLossM_Id = m.NetGainLossM_Id), 0)
   WHERE m.v_userid = v_userid;
  INSERT INTO tmp_netgainlossm (NetGainLossM_Id, Name, Result, v_userid)
  SELECT 16, 'Net gain/loss', IFNULL(SUM(d.Result), 0), v_userid FROM tmp_netgainlossd d WHERE d.v_userid = v_userid;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT m.* FROM tmp_netgainlossm m WHERE m.v_userid = v_userid ORDER BY m.NetGainLossM_Id;
  END IF;
END $$

-- rpt_TrialStock3: the stock movements up to v_dt_to of one item (v_itemid) or of all items
-- (v_itemid 0) of the company's stock table, at one location (v_LocationId) or all (0), for one
-- serial or all ('') -> session table tt_stktrial.
DROP PROCEDURE IF EXISTS proc_stkTrial_Collect $$
CREATE PROCEDURE proc_stkTrial_Collect(IN v_companyid INT, IN v_fiscalyearid INT, IN v_LocationId BIGINT, IN v_itemid TEXT,
    IN v_serial VARCHAR(100), IN v_dt_to DATETIME, IN v_StocksTable_Name VARCHAR(64))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS tt_stktrial;
  CREATE TEMPORARY TABLE tt_stktrial (item_id int, locationd_id int, dated datetime, qty decimal(18,4), rate decimal(18,4)) ENGINE=MEMORY;
  SET @stt_sql = CONCAT('INSERT INTO tt_stktrial SELECT item_id, locationd_id, dated, qty, rate FROM `',
    REPLACE(v_StocksTable_Name, '`', ''), '` WHERE companies_id = ? AND fiscalyear_id = ? AND dated <= ? ',
    'AND (? = ''0'' OR item_id = ?) AND (? = 0 OR locationd_id = ?) AND (? = '''' OR serial = ?)');
  SET @stt_company = v_companyid, @stt_fiscalyear = v_fiscalyearid, @stt_dt_to = v_dt_to, @stt_item = IFNULL(v_itemid, '0'),
      @stt_location = v_LocationId, @stt_serial = IFNULL(v_serial, '');
  PREPARE stt_stmt FROM @stt_sql;
  EXECUTE stt_stmt USING @stt_company, @stt_fiscalyear, @stt_dt_to, @stt_item, @stt_item, @stt_location, @stt_location, @stt_serial, @stt_serial;
  DEALLOCATE PREPARE stt_stmt;
END $$

-- Closing stock at v_dt_to per item and location: balance (BalQtyC), quantity received (QtyC),
-- average rate of what was received (AvgRateC) and, with v_ShowValue = 1, the value of the
-- balance at that rate (CostC); the location's name and the date (attrib1) that the item
-- balance grid (Common.show_ItemBalance) shows. Zero balances are left out unless v_ShowZeroBalance = 1.
DROP PROCEDURE IF EXISTS proc_stkTrialClosingOnly_v3 $$
CREATE PROCEDURE proc_stkTrialClosingOnly_v3(IN v_companyid INT, IN v_fiscalyearid INT, IN v_LocationId BIGINT, IN v_itemid TEXT,
    IN v_serial VARCHAR(100), IN v_ShowZeroBalance INT, IN v_dt_to DATETIME, IN v_InsertIntoTempTable INT, IN v_UserId INT,
    IN v_StocksTable_Name VARCHAR(64), IN v_ShowValue INT)
BEGIN
  CALL proc_stkTrial_Collect(v_companyid, v_fiscalyearid, v_LocationId, v_itemid, v_serial, v_dt_to, v_StocksTable_Name);
  DELETE FROM tmp_stktrialclosingonly WHERE User_Id = v_UserId;
  INSERT INTO tmp_stktrialclosingonly (Item_id, item_name, ItemsCategory_id, locationd_id, BalQtyC, QtyC, AvgRateC, CostC, User_Id, Location_Name, attrib1)
  SELECT t.item_id, IFNULL(i.item_name, ''), IFNULL(i.itemscategory_id, 0), t.locationd_id, SUM(t.qty),
         SUM(IF(t.qty > 0, t.qty, 0)),
         IFNULL(SUM(IF(t.qty > 0, t.qty * t.rate, 0)) / NULLIF(SUM(IF(t.qty > 0, t.qty, 0)), 0), 0),
         IF(v_ShowValue = 1, SUM(t.qty) * IFNULL(SUM(IF(t.qty > 0, t.qty * t.rate, 0)) / NULLIF(SUM(IF(t.qty > 0, t.qty, 0)), 0), 0), 0),
         v_UserId, IFNULL(MAX(l.customertype_name), ''), DATE_FORMAT(v_dt_to, '%Y-%m-%d')
    FROM tt_stktrial t LEFT JOIN items i ON i.item_id = t.item_id LEFT JOIN customer_type l ON l.customertype_id = t.locationd_id
   GROUP BY t.item_id, t.locationd_id
  HAVING v_ShowZeroBalance = 1 OR SUM(t.qty) <> 0;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT * FROM tmp_stktrialclosingonly WHERE User_Id = v_UserId;
  END IF;
END $$

-- Opening (before v_dt_from), received, issued (v_dt_from .. v_dt_to) and closing per item and
-- location -> tmp_stktrial_4col.
DROP PROCEDURE IF EXISTS proc_stkTrial4Col_v3 $$
CREATE PROCEDURE proc_stkTrial4Col_v3(IN v_companyid INT, IN v_fiscalyearid INT, IN v_LocationId BIGINT, IN v_itemid TEXT,
    IN v_serial VARCHAR(100), IN v_ShowZeroBalance INT, IN v_dt_to DATETIME, IN v_InsertIntoTempTable INT, IN v_UserId INT,
    IN v_StocksTable_Name VARCHAR(64), IN v_ShowValue INT, IN v_dt_from DATETIME)
BEGIN
  CALL proc_stkTrial_Collect(v_companyid, v_fiscalyearid, v_LocationId, v_itemid, v_serial, v_dt_to, v_StocksTable_Name);
  DELETE FROM tmp_stktrial_4col WHERE user_id = v_UserId;
  INSERT INTO tmp_stktrial_4col (item_id, item_name, ItemsCategory_id, locationd_id, OpQty, InQty, OutQty, BalQtyC, AvgRateC, CostC, user_id)
  SELECT t.item_id, IFNULL(i.item_name, ''), IFNULL(i.itemscategory_id, 0), t.locationd_id,
         SUM(IF(t.dated < v_dt_from, t.qty, 0)),
         SUM(IF(t.dated >= v_dt_from AND t.qty > 0, t.qty, 0)),
         SUM(IF(t.dated >= v_dt_from AND t.qty < 0, -t.qty, 0)),
         SUM(t.qty),
         IFNULL(SUM(IF(t.qty > 0, t.qty * t.rate, 0)) / NULLIF(SUM(IF(t.qty > 0, t.qty, 0)), 0), 0),
         IF(v_ShowValue = 1, SUM(t.qty) * IFNULL(SUM(IF(t.qty > 0, t.qty * t.rate, 0)) / NULLIF(SUM(IF(t.qty > 0, t.qty, 0)), 0), 0), 0),
         v_UserId
    FROM tt_stktrial t LEFT JOIN items i ON i.item_id = t.item_id
   GROUP BY t.item_id, t.locationd_id
  HAVING v_ShowZeroBalance = 1 OR SUM(t.qty) <> 0 OR SUM(IF(t.dated >= v_dt_from, ABS(t.qty), 0)) <> 0;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT * FROM tmp_stktrial_4col WHERE user_id = v_UserId;
  END IF;
END $$

DELIMITER ;
