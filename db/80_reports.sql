-- Reports area: the tables the report screens and their procedures read and
-- the per-user tmp_* tables they fill, where the harvested schema does not hold them yet.
-- Written to compose with the harvest and with other areas: each table is created with its key
-- only when missing, and every column the reports use is added when missing.

-- Chart of accounts and account types (fill_treeview, the trial and ledger procedures).
CREATE TABLE IF NOT EXISTS coa_type (
  coatype_id int NOT NULL,
  PRIMARY KEY (coatype_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE coa_type
  ADD COLUMN IF NOT EXISTS coatype_name varchar(150) NOT NULL DEFAULT '';

CREATE TABLE IF NOT EXISTS coa (
  coa_id int NOT NULL,
  PRIMARY KEY (coa_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE coa
  ADD COLUMN IF NOT EXISTS coa_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS coa_name_audit varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ispostable int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS coatype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS head_coaid int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS head_coaid_audit int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Vouchertype_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS active int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS open_date datetime NULL,
  ADD COLUMN IF NOT EXISTS open_amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS currency_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS coaCompare_id int NOT NULL DEFAULT 0;

-- Journal, payment and receipt vouchers (the GL part of the trial: amount > 0 debit, < 0 credit).
CREATE TABLE IF NOT EXISTS vouchers_m (
  voucher_id int NOT NULL,
  PRIMARY KEY (voucher_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE vouchers_m
  ADD COLUMN IF NOT EXISTS display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS description varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS dated datetime NULL,
  ADD COLUMN IF NOT EXISTS fiscalYear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vno_prefix varchar(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS vno_suffix varchar(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS posted int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS vouchers_d (
  voucher_id2 int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (voucher_id2)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE vouchers_d
  ADD COLUMN IF NOT EXISTS voucher_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS narration varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS currency_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rep_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tag_id int NOT NULL DEFAULT 0;

-- The posting table the companies row names (FinancialsTable_Name): what the invoice and other
-- screens post through proc_FinancialEntry (amount > 0 debit, < 0 credit).
CREATE TABLE IF NOT EXISTS financials (
  financials_id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (financials_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE financials
  ADD COLUMN IF NOT EXISTS m_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS EntryType_Id decimal(8,2) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Dated datetime NULL,
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Narration varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS currency_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rep_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tag_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Amount decimal(18,4) NOT NULL DEFAULT 0;

-- rpt_TrialAcc: per-user trial tables (the selection formula picks user_Id).
CREATE TABLE IF NOT EXISTS tmp_acctrialclosingbalonly (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_acctrialclosingbalonly
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS currency_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tag_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Balance decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS User_Id int NOT NULL DEFAULT 0,
  ADD INDEX IF NOT EXISTS ix_tmp_acctrialclosingbalonly_user (User_Id);

CREATE TABLE IF NOT EXISTS tmp_acctrialclosingbalonly_comparitive (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_acctrialclosingbalonly_comparitive
  ADD COLUMN IF NOT EXISTS Coa_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Currency_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Balance decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Balance_2 decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS User_Id int NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS tmp_acctrial4col (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_acctrial4col
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS currency_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tag_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Opening decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Debit decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Credit decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS User_Id int NOT NULL DEFAULT 0,
  ADD INDEX IF NOT EXISTS ix_tmp_acctrial4col_user (User_Id);

CREATE TABLE IF NOT EXISTS tmp_acctrial4col_monthly (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_acctrial4col_monthly
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS currency_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Month_Start date NULL,
  ADD COLUMN IF NOT EXISTS Opening decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Debit decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Credit decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS User_Id int NOT NULL DEFAULT 0;

-- rpt_Worksheet: the ticked accounts under one random key (the layout's coaid_key parameter).
CREATE TABLE IF NOT EXISTS tmp_coaids (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_coaids
  ADD COLUMN IF NOT EXISTS `key` double NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL DEFAULT 0;

-- Invoices of every kind (sale, purchase, returns, claims, deliveries: saletax_m.vouchertype_id
-- tells them apart) and their lines; a line that delivers or settles another names it in DcD_id.
CREATE TABLE IF NOT EXISTS saletax_m (
  saletaxm_id int NOT NULL,
  PRIMARY KEY (saletaxm_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE saletax_m
  ADD COLUMN IF NOT EXISTS display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NULL,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS letterhead_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customer_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rep_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS middleman_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ref_no varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS remarks varchar(500) NOT NULL DEFAULT '';

CREATE TABLE IF NOT EXISTS saletax_d (
  saletaxd_id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (saletaxd_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE saletax_d
  ADD COLUMN IF NOT EXISTS saletaxm_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS unit_equalto decimal(18,4) NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS rate decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rate_unitequalto decimal(18,4) NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS cost decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS DcD_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS locationD_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS locationDto_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Serial varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Attrib1 varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Attrib2 varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Attrib3 varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Attrib4 varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Attrib5 varchar(100) NOT NULL DEFAULT '',
  ADD INDEX IF NOT EXISTS ix_saletax_d_m (saletaxm_id),
  ADD INDEX IF NOT EXISTS ix_saletax_d_dcd (DcD_id);

CREATE TABLE IF NOT EXISTS items (
  item_id int NOT NULL,
  PRIMARY KEY (item_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE items
  ADD COLUMN IF NOT EXISTS item_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS head_Itemid int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS itemscategory_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;

-- rpt_PendingTransReport3: lines of the base transactions and their deliveries, per user.
CREATE TABLE IF NOT EXISTS tmp_pendingtrans (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_pendingtrans
  ADD COLUMN IF NOT EXISTS saletaxd_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS delivered_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bal_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS user_id int NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS tmp_pendingtrans_d (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_pendingtrans_d
  ADD COLUMN IF NOT EXISTS m_saletaxd_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS saletaxd_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS qty decimal(18,4) NOT NULL DEFAULT 0;

-- The settings the pending transactions screen reads from its vouchertype_reports row.
ALTER TABLE vouchertype_reports
  ADD COLUMN IF NOT EXISTS Item_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PartyType_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ItemType_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS location_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rep_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS middleman_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS zone_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS DetailLinked_VoucherTypeId varchar(100) NOT NULL DEFAULT '0',
  ADD COLUMN IF NOT EXISTS DetailLinked_crosscheck_vouchertypeid varchar(100) NOT NULL DEFAULT '0',
  ADD COLUMN IF NOT EXISTS Serialized_Inventory int NOT NULL DEFAULT 0;

-- Rpt_PnL_Poultry: one row per user and day (proc_PoultryPnL).
CREATE TABLE IF NOT EXISTS tmp_poultrypnlm (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_poultrypnlm
  ADD COLUMN IF NOT EXISTS User_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated date NULL,
  ADD COLUMN IF NOT EXISTS Purchase_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Purchase_Amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Sale_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Sale_Amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS SaleReturn_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS SaleReturn_Amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Expenses decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS GrossProfit decimal(18,4) NOT NULL DEFAULT 0;

-- rpt_PnL_Battery: one row per claim line and user, with the later stages of the claim.
CREATE TABLE IF NOT EXISTS tmp_claim_gainloss (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_claim_gainloss
  ADD COLUMN IF NOT EXISTS claimapproval_amount decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimapproval_dated datetime NULL,
  ADD COLUMN IF NOT EXISTS claimapproval_displayid bigint NULL,
  ADD COLUMN IF NOT EXISTS claimapproval_qty decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimapproval_rate decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimapprovald_id bigint NULL,
  ADD COLUMN IF NOT EXISTS claimcustreject_dated datetime NULL,
  ADD COLUMN IF NOT EXISTS claimcustreject_displayid bigint NULL,
  ADD COLUMN IF NOT EXISTS claimcustreject_id bigint NULL,
  ADD COLUMN IF NOT EXISTS claimissue_amount decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimissue_cost decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimissue_dated datetime NULL,
  ADD COLUMN IF NOT EXISTS claimissue_displayid bigint NULL,
  ADD COLUMN IF NOT EXISTS claimissue_qty decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimissued_id bigint NULL,
  ADD COLUMN IF NOT EXISTS claimissuetovendor_dated datetime NULL,
  ADD COLUMN IF NOT EXISTS claimissuetovendor_displayid bigint NULL,
  ADD COLUMN IF NOT EXISTS claimissuetovendor_qty decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimissuetovendord_id bigint NULL,
  ADD COLUMN IF NOT EXISTS claimpayment_amount decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimpayment_dated datetime NULL,
  ADD COLUMN IF NOT EXISTS claimpayment_displayid bigint NULL,
  ADD COLUMN IF NOT EXISTS claimpayment_qty decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimpayment_rate decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimpaymentd_id bigint NULL,
  ADD COLUMN IF NOT EXISTS claimreceipt_amount decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimreceipt_cost decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimreceipt_dated datetime NULL,
  ADD COLUMN IF NOT EXISTS claimreceipt_displayid bigint NULL,
  ADD COLUMN IF NOT EXISTS claimreceipt_qty decimal(18,4) NULL,
  ADD COLUMN IF NOT EXISTS claimreceiptd_id bigint NULL,
  ADD COLUMN IF NOT EXISTS claimvendorreject_dated datetime NULL,
  ADD COLUMN IF NOT EXISTS claimvendorreject_displayid bigint NULL,
  ADD COLUMN IF NOT EXISTS claimvendorreject_id bigint NULL,
  ADD COLUMN IF NOT EXISTS user_id bigint NULL,
  ADD COLUMN IF NOT EXISTS claimd_id bigint NULL,
  ADD COLUMN IF NOT EXISTS claim_displayid bigint NULL,
  ADD COLUMN IF NOT EXISTS claim_dated datetime NULL,
  ADD COLUMN IF NOT EXISTS claim_party_id bigint NULL,
  ADD COLUMN IF NOT EXISTS claimd_item_id bigint NULL,
  ADD COLUMN IF NOT EXISTS claimd_qty decimal(18,4) NULL;

-- Ledgers (proc_accLedger_*): per user, an opening line (OB = 'OB') and the entries with the
-- running balance; open_amount is the line's amount (> 0 debit).
CREATE TABLE IF NOT EXISTS tmp_accledger (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_accledger
  ADD COLUMN IF NOT EXISTS user_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS currency_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Dated datetime NULL,
  ADD COLUMN IF NOT EXISTS Vouchertype_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS OB varchar(5) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS vno varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS voucher_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS voucher_id2 bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS narration varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS open_amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS debit decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS credit decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS balance decimal(18,4) NOT NULL DEFAULT 0,
  ADD INDEX IF NOT EXISTS ix_tmp_accledger_user (user_id);

-- The period's entries behind the 4/6-column balances with detail.
CREATE TABLE IF NOT EXISTS tmp_acctrans (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_acctrans
  ADD COLUMN IF NOT EXISTS user_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS currency_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NULL,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS voucher_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vno varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS narration varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS amount decimal(18,4) NOT NULL DEFAULT 0;

-- Parties (rpt_LedgerCust: finders, SMS and WhatsApp numbers); each has its own account.
CREATE TABLE IF NOT EXISTS customers (
  customer_id int NOT NULL,
  PRIMARY KEY (customer_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE customers
  ADD COLUMN IF NOT EXISTS Display_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customer_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_cellno varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_address varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_address1 varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_coaid int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LetterHead_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS zone_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rep_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;

-- The SMS queue the SMS engine sends from, and the message templates (@@1 balance, @@2 party,
-- @@3 party number, @@4 date, @@5 company).
CREATE TABLE IF NOT EXISTS sms (
  sms_id int NOT NULL,
  PRIMARY KEY (sms_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE sms
  ADD COLUMN IF NOT EXISTS number varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS message text NULL;

CREATE TABLE IF NOT EXISTS sms_strings (
  SmsString_id int NOT NULL,
  PRIMARY KEY (SmsString_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE sms_strings
  ADD COLUMN IF NOT EXISTS SmsString_Text varchar(500) NOT NULL DEFAULT '';

-- The settings rpt_LedgerCust reads from its vouchertype_reports row.
ALTER TABLE vouchertype_reports
  ADD COLUMN IF NOT EXISTS PrintType7_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PrintType8_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fill_treeview_id int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS CustTypeVouchertype_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Detailed_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS ZeroValueTransInLedger_Visible int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS DevelopedBy_visible int NOT NULL DEFAULT 0;

-- The stock posting table the companies row names (StocksTable_Name): what the invoice and item
-- screens post through proc_StockEntry (qty > 0 in, < 0 out; m_id the invoice, d_id its line).
CREATE TABLE IF NOT EXISTS stocks (
  stocks_id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (stocks_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE stocks
  ADD COLUMN IF NOT EXISTS m_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS d_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS EntryType_Id decimal(8,2) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NULL,
  ADD COLUMN IF NOT EXISTS qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rate decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS locationd_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS serial varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD INDEX IF NOT EXISTS ix_stocks_item (item_id);

ALTER TABLE items
  ADD COLUMN IF NOT EXISTS display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ispostable int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS active int NOT NULL DEFAULT 1;

-- rpt_LedgerStock3: the stock ledger per user (opening line OB = 'OB', then the movements with
-- the running quantity; values when asked for).
CREATE TABLE IF NOT EXISTS tmp_stkledgerserial (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_stkledgerserial
  ADD COLUMN IF NOT EXISTS user_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS locationd_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS saletaxM_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NULL,
  ADD COLUMN IF NOT EXISTS OB varchar(5) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS serial varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS qty_in decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS qty_out decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS balance decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rate decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS value_in decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS value_out decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS attrib2 varchar(500) NOT NULL DEFAULT '';

ALTER TABLE vouchertype_reports
  ADD COLUMN IF NOT EXISTS location_visible int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS location_defaultId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS WithValue_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS WithValue_DefaultId int NOT NULL DEFAULT 0;

-- Rpt_ContractProduction: per party (processing department) the quantities of the two raw
-- materials and four finished materials of its setup row, in total and line by line.
CREATE TABLE IF NOT EXISTS tmp_proddeptbalance (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_proddeptbalance
  ADD COLUMN IF NOT EXISTS User_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customer_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customer_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS RawMaterial01_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RawMaterial02_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS FinishedMaterial01_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS FinishedMaterial02_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS FinishedMaterial03_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS FinishedMaterial04_Qty decimal(18,4) NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS tmp_proddeptledger (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_proddeptledger
  ADD COLUMN IF NOT EXISTS User_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customer_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customer_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS saletaxm_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NULL,
  ADD COLUMN IF NOT EXISTS RawMaterial01_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RawMaterial02_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS FinishedMaterial01_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS FinishedMaterial02_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS FinishedMaterial03_Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS FinishedMaterial04_Qty decimal(18,4) NOT NULL DEFAULT 0;

-- rpt_TravelReport (the sale/purchase register): its settings row, and the import landed cost
-- rows (proc_importTrans).
ALTER TABLE vouchertype_reports
  ADD COLUMN IF NOT EXISTS PrintType0_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PrintText2 varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS PendingTrans_VoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LocationTo_VoucherTypeId int NOT NULL DEFAULT 0;

ALTER TABLE saletax_m
  ADD COLUMN IF NOT EXISTS against_mid int NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS tmp_importtrans (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_importtrans
  ADD COLUMN IF NOT EXISTS user_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS saletaxm_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS saletaxd_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS services_amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS landed_cost decimal(18,4) NOT NULL DEFAULT 0;

-- rpt_UpdateCost_Seq, income statement (Proc_NetGainLoss_GLInventory): heads (M) and their
-- accounts (D) per user; Result > 0 is a gain.
CREATE TABLE IF NOT EXISTS tmp_netgainlossm (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_netgainlossm
  ADD COLUMN IF NOT EXISTS NetGainLossM_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Result decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS v_userid int NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS tmp_netgainlossd (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_netgainlossd
  ADD COLUMN IF NOT EXISTS NetGainLossM_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Result decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS v_userid int NOT NULL DEFAULT 0;

ALTER TABLE saletax_m
  ADD COLUMN IF NOT EXISTS grandtotal decimal(18,4) NOT NULL DEFAULT 0;

-- rpt_TrialStock3: closing stock (2 columns) and opening / in / out / closing (6 columns) per
-- item and location, per user; _1 is the screen's own regrouping scratch table.
CREATE TABLE IF NOT EXISTS tmp_stktrialclosingonly (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS tmp_stktrialclosingonly_1 (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_stktrialclosingonly
  ADD COLUMN IF NOT EXISTS Item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ItemsCategory_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS locationd_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS BalQtyC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS QtyC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS AvgRateC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CostC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS User_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Currency_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS unit_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS unit_name varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS BalQty_CPL varchar(100) NOT NULL DEFAULT '';
ALTER TABLE tmp_stktrialclosingonly_1
  ADD COLUMN IF NOT EXISTS Item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ItemsCategory_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS BalQtyC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS QtyC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS AvgRateC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CostC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS User_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Currency_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS unit_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS unit_name varchar(50) NOT NULL DEFAULT '';

CREATE TABLE IF NOT EXISTS tmp_stktrial_4col (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_stktrial_4col
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ItemsCategory_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS locationd_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS OpQty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS InQty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS OutQty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS BalQtyC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS AvgRateC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CostC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS user_id int NOT NULL DEFAULT 0;
