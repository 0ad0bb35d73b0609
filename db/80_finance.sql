-- Finance area (issues 12-14): tables and columns the finance screens read and write that the
-- harvested schema does not hold yet. Written to compose with it: CREATE TABLE IF NOT EXISTS and
-- ALTER TABLE ... ADD COLUMN IF NOT EXISTS only.

-- Frm_JV_Pending: the post-dated cheque register (header and one line per cheque).
CREATE TABLE IF NOT EXISTS vouchers_m_pending (
  voucher_id int NOT NULL,
  display_id int NOT NULL DEFAULT 0,
  description varchar(500) NOT NULL DEFAULT '',
  dated datetime NULL,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  vouchertype_id int NOT NULL DEFAULT 0,
  posted int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (voucher_id),
  KEY (vouchertype_id, fiscalyear_id, companies_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS vouchers_d_pending (
  voucher_id2 int NOT NULL,
  voucher_id int NOT NULL DEFAULT 0,
  seq_id int NOT NULL DEFAULT 0,
  coa_name varchar(255) NOT NULL DEFAULT '',
  narration varchar(500) NOT NULL DEFAULT '',
  currency_id int NOT NULL DEFAULT 0,
  amount decimal(18,4) NOT NULL DEFAULT 0,
  rep_id int NOT NULL DEFAULT 0,
  tag_id int NOT NULL DEFAULT 0,
  chq_detail varchar(100) NOT NULL DEFAULT '',
  chq_dated datetime NULL,
  DepositSlip_Detail varchar(100) NOT NULL DEFAULT '',
  Bank_Name varchar(150) NOT NULL DEFAULT '',
  Branch_Name varchar(150) NOT NULL DEFAULT '',
  Rec_From varchar(150) NOT NULL DEFAULT '',
  Clear_Date varchar(20) NOT NULL DEFAULT '1901-01-01',
  PRIMARY KEY (voucher_id2),
  KEY (voucher_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Per-user scratch table of the summary prints (Frm_JV_Pending summary).
CREATE TABLE IF NOT EXISTS tmp_acctrialclosingbalonly (
  id int NOT NULL AUTO_INCREMENT,
  coa_id int NOT NULL DEFAULT 0,
  Subscription varchar(255) NOT NULL DEFAULT '',
  Balance decimal(18,4) NOT NULL DEFAULT 0,
  User_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (id),
  KEY (User_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Frm_PaymentReceiptVoucher3 (and its line dialog) read these settings of vouchertype_transacc.
ALTER TABLE vouchertype_transacc
  ADD COLUMN IF NOT EXISTS `BookType_Id` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Book_VoucherTypeId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Book_DropdownStyle` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `BookDefault_Id` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Book_enabled` int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS `AmountPositive` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `ChqDetailTID_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `ChqDetailBank_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `ChqDetailAccountName_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `AgainstTransacc_VoucherTypeId` varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS `Multidimensional_Address` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `PreviousBalanceBook_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `BalanceCol_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Rep_DefaultId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `TaxDeduction_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `TaxDeduction_Caption` varchar(100) NOT NULL DEFAULT 'WHT',
  ADD COLUMN IF NOT EXISTS `TaxDeduction_CoaId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `TaxAddition_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `TaxAddition_Caption` varchar(100) NOT NULL DEFAULT 'Sales Tax',
  ADD COLUMN IF NOT EXISTS `TaxAddition_CoaId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Project_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Project_VoucherTypeId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `IncludeCoa_Id` varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS `Approval_defaultId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Urdu_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `ref_visible` int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS `SelectBook_Caption` varchar(100) NOT NULL DEFAULT 'Book',
  ADD COLUMN IF NOT EXISTS `SelectAccount_Caption` varchar(100) NOT NULL DEFAULT 'Account',
  ADD COLUMN IF NOT EXISTS `SelectBookMemo_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `SelectBookMemo_Caption` varchar(100) NOT NULL DEFAULT 'Book Memo',
  ADD COLUMN IF NOT EXISTS `SelectAccountMemo_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `SelectAccountMemo_Caption` varchar(100) NOT NULL DEFAULT 'Account Memo',
  ADD COLUMN IF NOT EXISTS `CheckForDuplicateDepositSlip_Enabled` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `CheckForDuplicateChequeDetail_Enabled` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `CheckForDuplicateChequeTID_Enabled` int NOT NULL DEFAULT 0;

-- Chart of accounts and books as the voucher screens read them.
CREATE TABLE IF NOT EXISTS coa (
  coa_id int NOT NULL,
  coa_name varchar(255) NOT NULL DEFAULT '',
  coa_name_audit varchar(255) NOT NULL DEFAULT '',
  ref varchar(50) NOT NULL DEFAULT '',
  head_coaid int NOT NULL DEFAULT 0,
  head_coaid_audit int NOT NULL DEFAULT 0,
  ispostable int NOT NULL DEFAULT 1,
  active int NOT NULL DEFAULT 1,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (coa_id),
  KEY (fiscalyear_id, companies_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS books (
  books_id int NOT NULL AUTO_INCREMENT,
  books_name varchar(255) NOT NULL DEFAULT '',
  coa_id int NOT NULL DEFAULT 0,
  vouchertype_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (books_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS customers (
  customer_id int NOT NULL,
  customer_name varchar(255) NOT NULL DEFAULT '',
  customer_coaid int NOT NULL DEFAULT 0,
  letterhead_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (customer_id),
  KEY (customer_coaid)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Vouchers: a header and its lines; a payment/receipt line is a pair (book side with
-- parent_voucherid2 = 0, account side with parent_voucherid2 = the book side's voucher_id2).
CREATE TABLE IF NOT EXISTS vouchers_m (
  voucher_id int NOT NULL,
  display_id int NOT NULL DEFAULT 0,
  description varchar(500) NOT NULL DEFAULT '',
  dated datetime NULL,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  vouchertype_id int NOT NULL DEFAULT 0,
  vno_prefix varchar(50) NOT NULL DEFAULT '',
  vno_suffix int NOT NULL DEFAULT 0,
  posted int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (voucher_id),
  KEY (vouchertype_id, fiscalyear_id, companies_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS vouchers_d (
  voucher_id2 int NOT NULL,
  voucher_id int NOT NULL DEFAULT 0,
  seq_id int NOT NULL DEFAULT 0,
  parent_voucherid2 int NOT NULL DEFAULT 0,
  coa_id int NOT NULL DEFAULT 0,
  narration varchar(1000) NOT NULL DEFAULT '',
  narration_audit varchar(1000) NOT NULL DEFAULT '',
  narration_urdu varchar(1000) NOT NULL DEFAULT '',
  currency_id int NOT NULL DEFAULT 0,
  amount decimal(18,4) NOT NULL DEFAULT 0,
  tax_deduction decimal(18,4) NOT NULL DEFAULT 0,
  tax_addition decimal(18,4) NOT NULL DEFAULT 0,
  rep_id int NOT NULL DEFAULT 0,
  tag_id int NOT NULL DEFAULT 0,
  tender_id int NOT NULL DEFAULT 0,
  AgainstTransAcc_VoucherId2 int NOT NULL DEFAULT 0,
  Against_VoucherTypeId int NOT NULL DEFAULT 0,
  Against_mId int NOT NULL DEFAULT 0,
  chq_detail varchar(100) NOT NULL DEFAULT '',
  chq_dated datetime NULL,
  chq_name varchar(150) NOT NULL DEFAULT '',
  chq_bank varchar(150) NOT NULL DEFAULT '',
  chq_TID varchar(100) NOT NULL DEFAULT '',
  depositslip_detail varchar(100) NOT NULL DEFAULT '',
  book_memo varchar(500) NOT NULL DEFAULT '',
  coa_memo varchar(500) NOT NULL DEFAULT '',
  approved int NOT NULL DEFAULT 0,
  prev_bal decimal(18,4) NOT NULL DEFAULT 0,
  current_bal decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (voucher_id2),
  KEY (voucher_id),
  KEY (parent_voucherid2),
  KEY (coa_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The voucher print of type 7 copies a voucher's lines here with the user and the tax account.
CREATE TABLE IF NOT EXISTS tmp_vouchers_d LIKE vouchers_d;
ALTER TABLE tmp_vouchers_d DROP PRIMARY KEY,
  ADD COLUMN IF NOT EXISTS user_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS taxdeduction_coaid int NOT NULL DEFAULT 0;

-- Settlement of voucher lines against invoices (saletax_m) or other voucher lines.
CREATE TABLE IF NOT EXISTS vouchers_d_settlement (
  vouchersettlement_id int NOT NULL,
  voucherd_id int NOT NULL DEFAULT 0,
  Against_VoucherTypeId int NOT NULL DEFAULT 0,
  Against_mId int NOT NULL DEFAULT 0,
  currency_id int NOT NULL DEFAULT 0,
  amount decimal(18,4) NOT NULL DEFAULT 0,
  seq_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (vouchersettlement_id),
  KEY (voucherd_id),
  KEY (Against_VoucherTypeId, Against_mId)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS saletax_m (
  saletaxm_id int NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  Display_Id int NOT NULL DEFAULT 0,
  dated datetime NULL,
  customer_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (saletaxm_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS saletax_m_settlement (
  SaleTaxMsettlement_id int NOT NULL,
  saletaxm_id int NOT NULL DEFAULT 0,
  Against_VoucherTypeId int NOT NULL DEFAULT 0,
  Against_mId int NOT NULL DEFAULT 0,
  currency_id int NOT NULL DEFAULT 0,
  amount decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (SaleTaxMsettlement_id),
  KEY (Against_VoucherTypeId, Against_mId)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tenders (
  tender_id int NOT NULL,
  ref varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (tender_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS projects (
  project_id int NOT NULL,
  project_name varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (project_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Parties as the finance screens read them (customers, their list and their ledger account).
ALTER TABLE customers
  ADD COLUMN IF NOT EXISTS display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customer_address varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_address1 varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_cellno varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS active int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS building_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS zone_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0;

-- Frm_ChequeReceiptIssue: a party document with many cheques and their clearing status.
CREATE TABLE IF NOT EXISTS chequereceiveissue_m (
  ChequeReceiveIssueM_id int NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  LetterHead_Id int NOT NULL DEFAULT 0,
  Display_Id int NOT NULL DEFAULT 0,
  dated datetime NULL,
  ref_no varchar(100) NULL DEFAULT '',
  customer_id int NOT NULL DEFAULT 0,
  middleman_id int NOT NULL DEFAULT 0,
  rep_id int NOT NULL DEFAULT 0,
  currency_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (ChequeReceiveIssueM_id),
  KEY (VoucherType_Id, fiscalyear_id, companies_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS chequereceiveissue_d (
  ChequeReceiveIssueD_id int NOT NULL,
  ChequeReceiveIssueM_id int NOT NULL DEFAULT 0,
  ChqBankCoa_Id int NOT NULL DEFAULT 0,
  Chq_Detail varchar(100) NOT NULL DEFAULT '',
  Chq_Dated datetime NULL,
  Chq_Amount decimal(18,4) NOT NULL DEFAULT 0,
  Discount decimal(18,4) NOT NULL DEFAULT 0,
  Tax decimal(18,4) NOT NULL DEFAULT 0,
  ClearingStatus_Id int NOT NULL DEFAULT 0,
  Clearing_CoaId int NOT NULL DEFAULT 0,
  Clearing_Dated datetime NULL,
  remarks varchar(500) NOT NULL DEFAULT '',
  seq int NOT NULL DEFAULT 0,
  PRIMARY KEY (ChequeReceiveIssueD_id),
  KEY (ChequeReceiveIssueM_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The cheque search joins this one-row table only for its Selected column.
CREATE TABLE IF NOT EXISTS tmp_selected (
  Selected tinyint(1) NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Outgoing SMS queue that the SMS engine (issue 4) polls.
CREATE TABLE IF NOT EXISTS sms (
  sms_id int NOT NULL,
  number varchar(50) NOT NULL DEFAULT '',
  message varchar(1000) NOT NULL DEFAULT '',
  PRIMARY KEY (sms_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Frm_SaleReceipt: a receipt (cheque or cash) and its adjustments against bills.
CREATE TABLE IF NOT EXISTS salereceipt_m (
  SaleReceiptm_id int NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  LetterHead_Id int NOT NULL DEFAULT 0,
  Display_Id int NOT NULL DEFAULT 0,
  dated datetime NULL,
  ref_no varchar(100) NOT NULL DEFAULT '',
  customer_id int NOT NULL DEFAULT 0,
  location_id int NOT NULL DEFAULT 0,
  middleman_id int NOT NULL DEFAULT 0,
  rep_id int NOT NULL DEFAULT 0,
  currency_id int NOT NULL DEFAULT 0,
  Chq_Detail varchar(100) NOT NULL DEFAULT '',
  Chq_Dated datetime NULL,
  Chq_Amount decimal(18,4) NOT NULL DEFAULT 0,
  Discount_Given decimal(18,4) NOT NULL DEFAULT 0,
  Tax_Deducted decimal(18,4) NOT NULL DEFAULT 0,
  ClearingStatus_Id int NOT NULL DEFAULT 0,
  Clearing_CoaId int NOT NULL DEFAULT 0,
  Clearing_Dated datetime NULL,
  remarks varchar(500) NOT NULL DEFAULT '',
  SchTransM_Id int NOT NULL DEFAULT 0,
  Job_Id int NOT NULL DEFAULT 0,
  SubJob_Id int NOT NULL DEFAULT 0,
  Candidate_Id int NOT NULL DEFAULT 0,
  Tag_Id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (SaleReceiptm_id),
  KEY (VoucherType_Id, fiscalyear_id, companies_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS salereceipt_d (
  SaleReceiptd_id int NOT NULL,
  SaleReceiptm_id int NOT NULL DEFAULT 0,
  AgainstSaleTaxM_Id int NOT NULL DEFAULT 0,
  AmountAdjusted decimal(18,4) NOT NULL DEFAULT 0,
  seq_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (SaleReceiptd_id),
  KEY (SaleReceiptm_id),
  KEY (AgainstSaleTaxM_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Frm_Schedule_PaymentReceipt: an entry split into dated instalments.
CREATE TABLE IF NOT EXISTS scheduled_trans_m (
  SchTransM_Id int NOT NULL,
  Vouchertype_Id int NOT NULL DEFAULT 0,
  Company_Id int NOT NULL DEFAULT 0,
  FiscalYear_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  Display_Id int NOT NULL DEFAULT 0,
  Party_Id int NOT NULL DEFAULT 0,
  Entry_VoucherTypeId int NOT NULL DEFAULT 0,
  Entry_Id int NOT NULL DEFAULT 0,
  Entry_Name varchar(255) NOT NULL DEFAULT '',
  Entry_amount decimal(18,4) NOT NULL DEFAULT 0,
  ActualTrans_Date datetime NULL,
  ActualTrans_Amount decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (SchTransM_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS scheduled_trans_d (
  SchTransD_Id int NOT NULL,
  SchTransM_Id int NOT NULL DEFAULT 0,
  Dated datetime NULL,
  Description varchar(500) NOT NULL DEFAULT '',
  Currency_Id int NOT NULL DEFAULT 0,
  Amount decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (SchTransD_Id),
  KEY (SchTransM_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS scheduled_trans_d_adj (
  SchTransDAdj_Id int NOT NULL AUTO_INCREMENT,
  SchTransD_Id int NOT NULL DEFAULT 0,
  SaleReceiptm_id int NOT NULL DEFAULT 0,
  Amount decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (SchTransDAdj_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Subscriptions: services that can be subscribed, a customer's subscription and its lines, and
-- the due dates the posting procedure derives from them.
CREATE TABLE IF NOT EXISTS subscribables (
  subscribable_id int NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  Display_Id int NOT NULL DEFAULT 0,
  barcode varchar(100) NOT NULL DEFAULT '',
  subscribable_name varchar(255) NOT NULL DEFAULT '',
  itemscategory_id int NOT NULL DEFAULT 0,
  BillingMethod_Id int NOT NULL DEFAULT 0,
  subscription decimal(18,4) NOT NULL DEFAULT 0,
  active int NOT NULL DEFAULT 1,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  subscribable_coaid int NOT NULL DEFAULT 0,
  PRIMARY KEY (subscribable_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS subscription_m (
  subscriptionm_id int NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  letterhead_id int NOT NULL DEFAULT 0,
  location_id int NOT NULL DEFAULT 0,
  display_id int NOT NULL DEFAULT 0,
  dated datetime NULL,
  ref_no varchar(100) NULL DEFAULT '',
  Customer_id int NOT NULL DEFAULT 0,
  remarks varchar(500) NOT NULL DEFAULT '',
  companies_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  middleman_id int NOT NULL DEFAULT 0,
  rep_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  currency_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (subscriptionm_id),
  KEY (Customer_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS subscription_d (
  subscriptiond_id int NOT NULL AUTO_INCREMENT,
  subscriptionm_id int NOT NULL DEFAULT 0,
  subscribable_id int NOT NULL DEFAULT 0,
  Subscription_StartingDate datetime NULL,
  Subscription_EndingDate datetime NULL,
  qty decimal(18,4) NOT NULL DEFAULT 0,
  SubscriptionBillingMethod_Detail varchar(255) NOT NULL DEFAULT '',
  rate decimal(18,4) NOT NULL DEFAULT 0,
  disc_percent decimal(18,4) NOT NULL DEFAULT 0,
  disc_value decimal(18,4) NOT NULL DEFAULT 0,
  tax_percent decimal(18,4) NOT NULL DEFAULT 0,
  tax_value decimal(18,4) NOT NULL DEFAULT 0,
  seq_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (subscriptiond_id),
  KEY (subscriptionm_id),
  KEY (subscribable_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS subscription_duedates (
  subscriptionduedates_id int NOT NULL AUTO_INCREMENT,
  subscriptiond_id int NOT NULL DEFAULT 0,
  customer_id int NOT NULL DEFAULT 0,
  subscribable_id int NOT NULL DEFAULT 0,
  due_date datetime NULL,
  amount decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (subscriptionduedates_id),
  KEY (subscriptiond_id),
  KEY (customer_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
