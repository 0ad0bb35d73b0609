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
