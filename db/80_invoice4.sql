-- Area invoice4 (Frm_SaleTaxInvoice4 and its dialogs): what these screens need beyond the schema
-- harvest: the columns of the posting tables their routines write, and the settings columns of
-- vouchertype_trans that only this generation of the screen reads.

-- The posting tables the companies row names (FinancialsTable_Name, StocksTable_Name), written by
-- proc_FinancialEntry / proc_StockEntry (financials: Amount > 0 debit, < 0 credit; stocks: Qty > 0
-- in, < 0 out, in the item's smallest unit).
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
  ADD COLUMN IF NOT EXISTS Amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS VoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS stocks (
  stocks_id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (stocks_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE stocks
  ADD COLUMN IF NOT EXISTS m_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS d_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS display_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS EntryType_Id decimal(8,2) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS VoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Dated datetime NULL,
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Serial varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Rate decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;

-- Settings only Frm_SaleTaxInvoice4 reads (its Setup_VoucherType, the wastage and QT2100 parts):
-- features off, captions plain labels.
ALTER TABLE vouchertype_trans
  ADD COLUMN IF NOT EXISTS `Action_ItemSerial_IssueQtyIsNegative_Id` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Against2CoaLink` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Against2_DropdownDetailTypeId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `ApplyTax2onValueAfterTax1_enabled` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Approval_Required` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Attrib1_Print_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Attrib2_Print_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Attrib3_Print_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Attrib4_Print_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Attrib5_Print_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `BalanceColInItemDropDown_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `CashAdjDate_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `CashAdj_caption` varchar(100) NOT NULL DEFAULT 'Cash Adj.',
  ADD COLUMN IF NOT EXISTS `ChqAdj_caption` varchar(100) NOT NULL DEFAULT 'Chq. Adj.',
  ADD COLUMN IF NOT EXISTS `Cust2_VoucherTypeId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Date_Enabled` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `DeliveryRoute_Caption` varchar(100) NOT NULL DEFAULT 'Delivery Route',
  ADD COLUMN IF NOT EXISTS `DeliveryRoute_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `DetailLinked_CheckAvailableBalance` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `DiscOnRate_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `GetDetailOPDfeedMedineData_Enabled` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `GetLastItemsFromRep_Enabled` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Gst2ApplyOnBeforeOrAfterDiscount` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Hold_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `IGP_ScanCode_Caption` varchar(100) NOT NULL DEFAULT 'IGP Code',
  ADD COLUMN IF NOT EXISTS `IGP_ScanCode_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `InvoiceWithNoItemCannotSave_Enabled` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `ItemDefault_Enabled` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `ItemDefault_Id` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `ItemSerialBalance_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Job2TransLink_Strict` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Job2_DropdownDetailTypeId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Job2_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Job2_VoucherTypeId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `JobMultiple_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Job_DropdownDetailTypeId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `JournalEntry_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Last3Trans_Party_Item_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `LastRateDate_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `LineRemark3_Caption` varchar(100) NOT NULL DEFAULT 'Line Remarks 3',
  ADD COLUMN IF NOT EXISTS `LineRemarks3_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `OPDfeed_VoucherTypeId` varchar(255) NOT NULL DEFAULT '0',
  ADD COLUMN IF NOT EXISTS `OpenText10_caption` varchar(100) NOT NULL DEFAULT 'Open Text 10',
  ADD COLUMN IF NOT EXISTS `OpenText10_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `OpenText1_caption` varchar(100) NOT NULL DEFAULT 'Open Text 1',
  ADD COLUMN IF NOT EXISTS `OpenText1_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `OpenText2_caption` varchar(100) NOT NULL DEFAULT 'Open Text 2',
  ADD COLUMN IF NOT EXISTS `OpenText2_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `OpenText3_caption` varchar(100) NOT NULL DEFAULT 'Open Text 3',
  ADD COLUMN IF NOT EXISTS `OpenText3_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `OpenText4_caption` varchar(100) NOT NULL DEFAULT 'Open Text 4',
  ADD COLUMN IF NOT EXISTS `OpenText4_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `OpenText5_caption` varchar(100) NOT NULL DEFAULT 'Open Text 5',
  ADD COLUMN IF NOT EXISTS `OpenText5_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `OpenText6_caption` varchar(100) NOT NULL DEFAULT 'Open Text 6',
  ADD COLUMN IF NOT EXISTS `OpenText6_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `OpenText7_caption` varchar(100) NOT NULL DEFAULT 'Open Text 7',
  ADD COLUMN IF NOT EXISTS `OpenText7_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `OpenText8_caption` varchar(100) NOT NULL DEFAULT 'Open Text 8',
  ADD COLUMN IF NOT EXISTS `OpenText8_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `OpenText9_caption` varchar(100) NOT NULL DEFAULT 'Open Text 9',
  ADD COLUMN IF NOT EXISTS `OpenText9_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `PO_NoDate_Caption` varchar(100) NOT NULL DEFAULT 'PO No. / Date',
  ADD COLUMN IF NOT EXISTS `ParentSaletaxM_Id_Caption` varchar(100) NOT NULL DEFAULT 'Parent Id',
  ADD COLUMN IF NOT EXISTS `ParentSaletaxM_Id_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `PartyBlankAfterAddNew` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `PartyFolio_Caption` varchar(100) NOT NULL DEFAULT 'Party Folio',
  ADD COLUMN IF NOT EXISTS `PartyFolio_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `PasteCust_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `PendingInfo_VoucherTypeId` varchar(255) NOT NULL DEFAULT '0',
  ADD COLUMN IF NOT EXISTS `PrintInDetailGrid_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `QT2100_Keypad_HiddenShown` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `QT2100_Keypad_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Qty4_Caption` varchar(100) NOT NULL DEFAULT 'Qty4',
  ADD COLUMN IF NOT EXISTS `Qty4_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `QtyForConversionIndex_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `QtyForConversion_Caption` varchar(100) NOT NULL DEFAULT 'Qty for Conversion',
  ADD COLUMN IF NOT EXISTS `QtyForConversion_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `QtyRateUnitsSync_enabled` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Qty_Default` int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS `RateTaxDisc_VoucherTypeId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `RateType_DefaultId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `RateType_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Rate_Locked` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `SaleRateCannotLessThanCostRate_Enabled` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `SaleRate_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Searchby_PartyCellNumber` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Serial_Print_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Serialized_Inventory_Print` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `ServiceCharges_Caption` varchar(100) NOT NULL DEFAULT 'Service Charges',
  ADD COLUMN IF NOT EXISTS `ServiceCharges_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `ShowAvailableQty_AfterSelectSerial` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `TagD_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Tag_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `TotalQty_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `TransportationChqAdj_ImportFromExcel_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `VehicleAccount_Caption` varchar(100) NOT NULL DEFAULT 'Vehicle Account',
  ADD COLUMN IF NOT EXISTS `VehicleAccount_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `WA_SendToCompanyCellNumber` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `WastageTrans_vouchertypeid` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Wastage_Editable` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Wastage_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `cashadj_booktype_id` varchar(255) NOT NULL DEFAULT '0',
  ADD COLUMN IF NOT EXISTS `chqadj_booktype_id` varchar(255) NOT NULL DEFAULT '0',
  ADD COLUMN IF NOT EXISTS `find_idref` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `groupvouchertype_id` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `itemAttachmentViewer_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `job2_caption` varchar(100) NOT NULL DEFAULT 'Job 2',
  ADD COLUMN IF NOT EXISTS `job_caption` varchar(100) NOT NULL DEFAULT 'Job',
  ADD COLUMN IF NOT EXISTS `m_rate_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `memo_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `party2trans_visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `party2trans_vouchertypeid` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `tag_defaultId` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `transporterBal_Visible` int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `updateSerialonMasterDocUpdate_Enabled` int NOT NULL DEFAULT 0;

-- The screen saves each user's panel bounds with their right and bottom edges too.
ALTER TABLE vouchertype_sizelocation
  ADD COLUMN IF NOT EXISTS `right` varchar(255) NOT NULL DEFAULT '';

-- Columns of the invoice tables that hold numbers (ids, numbers in sequence, amounts): the
-- screen takes the next id and number from their maximum and does arithmetic on them, so they
-- are numeric here.
ALTER TABLE saletax_m
  MODIFY COLUMN saletaxm_id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN display_id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN customer_id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN cash_tendered decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN cash_adjusted decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN chq_adjusted decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN ChangeReturn decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN Saving decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN SellingExp decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN Delivery_Validity decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN edited int NOT NULL DEFAULT 0,
  MODIFY COLUMN printed int NOT NULL DEFAULT 0;

ALTER TABLE saletax_d
  MODIFY COLUMN saletaxm_id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN TempSaletaxD_Id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN seq_id int NOT NULL DEFAULT 0,
  MODIFY COLUMN Locationd_id int NOT NULL DEFAULT 0,
  MODIFY COLUMN locationDto_id int NOT NULL DEFAULT 0,
  MODIFY COLUMN rate_unitid int NOT NULL DEFAULT 0,
  MODIFY COLUMN RateCurrency_Id int NOT NULL DEFAULT 0,
  MODIFY COLUMN MaxRate_unitid int NOT NULL DEFAULT 0,
  MODIFY COLUMN carry decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN carry_unitid int NOT NULL DEFAULT 0,
  MODIFY COLUMN zakat_unitid int NOT NULL DEFAULT 0,
  MODIFY COLUMN tradeoffer decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN color_id int NOT NULL DEFAULT 0,
  MODIFY COLUMN size_id int NOT NULL DEFAULT 0,
  MODIFY COLUMN Contract_Id int NOT NULL DEFAULT 0,
  MODIFY COLUMN DcD_id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN Job_SaleTaxdId bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN Order_SaleTaxdId bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN QtyIMEI_Id int NOT NULL DEFAULT 0,
  MODIFY COLUMN Qty_Type int NOT NULL DEFAULT 0,
  MODIFY COLUMN TaxMethod_Id int NOT NULL DEFAULT 0,
  MODIFY COLUMN serial_Print int NOT NULL DEFAULT 0,
  MODIFY COLUMN attrib1_Print int NOT NULL DEFAULT 0,
  MODIFY COLUMN attrib2_Print int NOT NULL DEFAULT 0,
  MODIFY COLUMN attrib3_Print int NOT NULL DEFAULT 0,
  MODIFY COLUMN attrib4_Print int NOT NULL DEFAULT 0,
  MODIFY COLUMN attrib5_Print int NOT NULL DEFAULT 0,
  MODIFY COLUMN Trans_Type int NOT NULL DEFAULT 0;

-- A line's job links: the jobs dialog inserts them without an id and edits and deletes them by
-- saletaxjob_id, so the database numbers them.
ALTER TABLE saletax_d_jobs
  ADD UNIQUE KEY IF NOT EXISTS saletaxjob_id (saletaxjob_id),
  MODIFY COLUMN saletaxjob_id int NOT NULL AUTO_INCREMENT;

-- The courier's settlement workbook (Tb_ImportTransportChqAdjfromExcel): each column holds the
-- position of its heading in the sheet, 999 when the sheet has no such heading.
ALTER TABLE settlement_manifestcolumns
  MODIFY COLUMN Order_ID int NOT NULL DEFAULT 999,
  MODIFY COLUMN Retained_Amount int NOT NULL DEFAULT 999,
  MODIFY COLUMN Disbursement_Amount int NOT NULL DEFAULT 999,
  MODIFY COLUMN Settled_Date int NOT NULL DEFAULT 999,
  MODIFY COLUMN Settlement_Ref int NOT NULL DEFAULT 999,
  MODIFY COLUMN Settled_Bank int NOT NULL DEFAULT 999;

-- The open documents a settlement or a line can be set against (proc_saletax_adj_1 fills them per
-- user; the dialogs list Id, Detail, Amount, Paid and Bal).
ALTER TABLE tmp_saletax_adj
  ADD COLUMN IF NOT EXISTS Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Detail varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Paid decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Bal decimal(18,4) NOT NULL DEFAULT 0;

-- The party aging panel (Update_Aging) copies this user's ledger rows (tmp_accledger, filled by
-- proc_accLedger_Multicurrency_SingleAcc_v4) into tmp_accledger_aging with these columns, then
-- settles the open debits by id. No due days are kept anywhere (paymentterms holds names only),
-- so an entry falls due on its own date.
ALTER TABLE tmp_accledger
  ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Detail varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS chq_Detail varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS seq int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Contra_CoaId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Rep_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS chq_dated datetime NULL,
  ADD COLUMN IF NOT EXISTS DepositSlip_Detail varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Tag_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Due_Date datetime AS (Dated) VIRTUAL,
  ADD COLUMN IF NOT EXISTS Settled_Amount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE tmp_accledger_aging
  MODIFY COLUMN id int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  MODIFY COLUMN Narration varchar(500) NOT NULL DEFAULT '';

-- The item history (Frm_ShowItemDetails4) reads the party's name as the alias `cust_name` next to
-- "saletax_d.*"; a column of that name in saletax_d (which no code writes) hid it with ''.
ALTER TABLE saletax_d DROP COLUMN IF EXISTS cust_name;
