-- Finance area: what the finance screens read and write that the harvested schema
-- (db/00..70) does not hold. Written to compose with it: CREATE TABLE IF NOT EXISTS and ALTER TABLE.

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

-- The cheque search joins this one-row table only for its Selected column.
CREATE TABLE IF NOT EXISTS tmp_selected (
  Selected tinyint(1) NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;


-- Frm_SaleReceipt reads these receipt columns from its rows (Fill_All) and its save writes them.
ALTER TABLE salereceipt_m
  ADD COLUMN IF NOT EXISTS LetterHead_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ref_no varchar(100) NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS location_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS middleman_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rep_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS currency_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Chq_Detail varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Chq_Dated datetime NULL,
  ADD COLUMN IF NOT EXISTS Discount_Given decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Tax_Deducted decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Clearing_Dated datetime NULL,
  ADD COLUMN IF NOT EXISTS remarks varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0;

ALTER TABLE salereceipt_d
  ADD COLUMN IF NOT EXISTS SaleReceiptd_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;

-- The cheque and subscription saves pass Replace(Txt_Ref.Text, ...), which is Nothing (NULL) for
-- an empty reference; their screens read ref_no with .ToString, so NULL is allowed.
ALTER TABLE chequereceiveissue_m MODIFY COLUMN ref_no varchar(255) NULL DEFAULT '';
ALTER TABLE subscription_m MODIFY COLUMN ref_no varchar(255) NULL DEFAULT '';

-- Due dates the subscription posting procedures derive from the subscription lines.
ALTER TABLE subscription_duedates
  ADD COLUMN IF NOT EXISTS subscribable_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS due_date datetime NULL,
  ADD COLUMN IF NOT EXISTS amount decimal(18,4) NOT NULL DEFAULT 0;

-- Ids, sequence numbers and flags of the finance tables are numbers: the screens take the next id
-- as max()+1 (a text column's max is "9" after "10") and compare them with 0.
ALTER TABLE vouchers_d
  MODIFY COLUMN voucher_id2 int NOT NULL DEFAULT 0,
  MODIFY COLUMN parent_voucherid2 int NOT NULL DEFAULT 0,
  MODIFY COLUMN AgainstTransAcc_VoucherId2 int NOT NULL DEFAULT 0,
  MODIFY COLUMN seq_id int NOT NULL DEFAULT 0,
  MODIFY COLUMN approved int NOT NULL DEFAULT 0;
ALTER TABLE vouchers_m MODIFY COLUMN display_id int NOT NULL DEFAULT 0, MODIFY COLUMN posted int NOT NULL DEFAULT 0;
-- Narrations are the text of each line (typed in the line dialogs, searched with LIKE).
ALTER TABLE vouchers_d MODIFY COLUMN narration varchar(500) NOT NULL DEFAULT '', MODIFY COLUMN narration_audit varchar(500) NOT NULL DEFAULT '', MODIFY COLUMN narration_urdu varchar(500) NOT NULL DEFAULT '';
ALTER TABLE vouchers_d_pending MODIFY COLUMN narration varchar(500) NOT NULL DEFAULT '';
ALTER TABLE vouchers_d_settlement MODIFY COLUMN seq_id int NOT NULL DEFAULT 0;
ALTER TABLE vouchers_m_pending MODIFY COLUMN display_id int NOT NULL DEFAULT 0, MODIFY COLUMN posted int NOT NULL DEFAULT 0;
ALTER TABLE vouchers_d_pending MODIFY COLUMN voucher_id2 int NOT NULL DEFAULT 0, MODIFY COLUMN seq_id int NOT NULL DEFAULT 0;
ALTER TABLE chequereceiveissue_d MODIFY COLUMN seq int NOT NULL DEFAULT 0;
ALTER TABLE chequereceiveissue_m MODIFY COLUMN customer_id int NOT NULL DEFAULT 0, MODIFY COLUMN Display_Id int NOT NULL DEFAULT 0;
ALTER TABLE salereceipt_m MODIFY COLUMN customer_id int NOT NULL DEFAULT 0, MODIFY COLUMN Display_id int NOT NULL DEFAULT 0;
ALTER TABLE scheduled_trans_m MODIFY COLUMN Display_Id int NOT NULL DEFAULT 0;
ALTER TABLE subscription_m MODIFY COLUMN customer_id int NOT NULL DEFAULT 0, MODIFY COLUMN Display_Id int NOT NULL DEFAULT 0;
ALTER TABLE subscription_d MODIFY COLUMN seq_Id int NOT NULL DEFAULT 0;
ALTER TABLE subscribables MODIFY COLUMN display_id int NOT NULL DEFAULT 0;

-- Subscription lines are inserted without an id by the yearly renewal (Common.RenewalAndWhatsApp.vb), the closure
-- procedure and the paste, and with NextAvailableID by the screen: the id counts by itself.
ALTER TABLE subscription_d MODIFY COLUMN subscriptiond_id int NOT NULL AUTO_INCREMENT;
ALTER TABLE subscription_m MODIFY COLUMN subscriptionm_id int NOT NULL DEFAULT 0;

-- Frm_LogUpdateCosting lists the costing log by its Id.
ALTER TABLE log_updatecosting ADD COLUMN IF NOT EXISTS Id int NOT NULL AUTO_INCREMENT, ADD KEY IF NOT EXISTS log_updatecosting_id (Id);
