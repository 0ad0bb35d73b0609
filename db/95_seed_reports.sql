-- Reports area: the report screens in the menu (Reports), their settings rows and admin's rights
-- (right_id = vouchertype_id * 100 + accesstype_id; 6 Open, 5 Search, 4 Print, 7 Setup).

INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (400, 'Trial Balance', 8, 0, 1, 400),
 (401, 'Worksheet', 8, 0, 1, 401);

-- rpt_TrialAcc: 2-column (5), 4/6-column (3), comparative (2), monthly (2). The captions keep the
-- designer's access key (Alt+6 shows the 6 columns).
INSERT INTO vouchertype_reports (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name,
    PrintType1_Id, PrintType1_caption, PrintType3_Id, PrintType3_caption,
    PrintType5_Id, PrintType5_caption, PrintType6_Id, PrintType6_caption, tag_visible, Tag_VoucherTypeId)
VALUES (400, 1, 1, 'rpt_TrialAcc', 5, 'Closing Balances', 3, '&6 Columns', 2, 'Comparative', 2, 'Monthly', 0, 0);

-- rpt_Worksheet reads no settings row; it is found in vouchertype_reports. Its layout comes
-- from options.AccWS_Id (1 = Dsr_WorkSheetAcc, the only one).
INSERT INTO vouchertype_reports (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name)
VALUES (401, 1, 1, 'rpt_Worksheet');
UPDATE options SET AccWS_Id = 1 WHERE AccWS_Id = 0;

INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (40006, 1, 400, 6), (40005, 1, 400, 5), (40007, 1, 400, 7),
 (40106, 1, 401, 6), (40105, 1, 401, 5);

-- rpt_PendingTransReport3 (general and brief: layout 1), rpt_PnL_Battery (the claim stages are
-- vouchertypes of the invoice screens: set in its setup), Rpt_PnL_Poultry (its vouchertypes and
-- the expense account type are set in its vouchertype_reversestock row).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (402, 'Pending Transactions', 8, 0, 1, 402),
 (403, 'Battery Claims Gain/Loss', 8, 0, 1, 403),
 (404, 'Poultry Gross Profit', 8, 0, 1, 404);
INSERT INTO vouchertype_reports (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType1_Id, PrintType2_Id)
VALUES (402, 1, 1, 'rpt_PendingTransReport3', 1, 1),
       (404, 1, 1, 'Rpt_PnL_Poultry', 1, 0);
INSERT INTO vouchertype_report_battclaim_gainloss (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType1_Id)
VALUES (403, 1, 1, 'rpt_PnL_Battery', 1);
INSERT INTO vouchertype_reversestock (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType1_Id)
VALUES (404, 1, 1, 'Rpt_PnL_Poultry', 1);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (40206, 1, 402, 6), (40204, 1, 402, 4), (40207, 1, 402, 7),
 (40306, 1, 403, 6), (40304, 1, 403, 4), (40307, 1, 403, 7),
 (40406, 1, 404, 6), (40405, 1, 404, 5), (40407, 1, 404, 7);

-- rpt_LedgerCust: ledger (3, debit/credit sorted), balances (9), bills (1), SMS of balances (1),
-- 4/6-column balances (4); the chart of accounts tree (fill_treeview_id 1); its parties (WhatsApp
-- numbers) are the sale invoices' customers (210).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (405, 'Party Ledger', 8, 0, 1, 405);
INSERT INTO vouchertype_reports (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType1_Id, PrintType2_Id,
    PrintType3_Id, PrintType4_Id, PrintType5_Id, fill_treeview_id, Party_VoucherTypeId)
VALUES (405, 1, 1, 'rpt_LedgerCust', 3, 9, 1, 1, 4, 1, 210);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (40506, 1, 405, 6), (40505, 1, 405, 5), (40507, 1, 405, 7);
-- The balance SMS template the ledger screen's SMS button uses (PrintType4_Id 1).
INSERT IGNORE INTO sms_strings (SmsString_id, SmsString_Text)
VALUES (1, 'Dear @@2 (@@3), your balance is @@1 as of @@4.');

-- The account ledger: rpt_LedgerCust on the chart of accounts tree does rpt_LedgerAcc's jobs
-- (rpt_LedgerAcc has controls only, and compiles).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (406, 'Account Ledger', 8, 0, 1, 406);
INSERT INTO vouchertype_reports (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType1_Id, PrintType2_Id,
    PrintType5_Id, fill_treeview_id, Party_VoucherTypeId)
VALUES (406, 1, 1, 'rpt_LedgerCust', 3, 9, 4, 1, 210);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (40606, 1, 406, 6), (40605, 1, 406, 5), (40607, 1, 406, 7);

-- rpt_LedgerStock3: stock ledger (layout 3: without serials, with or without values).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (407, 'Stock Ledger', 8, 0, 1, 407);
INSERT INTO vouchertype_reports (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType1_Id)
VALUES (407, 1, 1, 'rpt_LedgerStock3', 3);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (40706, 1, 407, 6), (40705, 1, 407, 5), (40707, 1, 407, 7);

-- Sales, receipts, costing and contract reports:
-- Rpt_ContractProduction (its materials and party list are set in its vouchertype_contprod row),
-- Rpt_PurchaseContractReport, Rpt_RepairOrderReport, rpt_SaleReceiptReport (general 1; party,
-- job and sub-job 3). The vouchertypes of the contracts, repair orders and receipts they list
-- are set in their rows (baseTrans_VoucherType_Id) once those screens are registered.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (408, 'Contract Production', 8, 0, 1, 408),
 (409, 'Purchase Contracts Report', 8, 0, 1, 409),
 (410, 'Repair Orders Report', 8, 0, 1, 410),
 (411, 'Sale Receipts Report', 8, 0, 1, 411);
INSERT INTO vouchertype_contprod (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType1_Id)
VALUES (408, 1, 1, 'Rpt_ContractProduction', 1);
INSERT INTO vouchertype_reports (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType1_Id, PrintType2_Id, PrintType3_Id, PrintType4_Id)
VALUES (409, 1, 1, 'Rpt_PurchaseContractReport', 1, 1, 1, 0),
       (411, 1, 1, 'rpt_SaleReceiptReport', 1, 3, 3, 3);
INSERT INTO vouchertype_reportrepairorder (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType1_Id, PrintType2_Id)
VALUES (410, 1, 1, 'Rpt_RepairOrderReport', 1, 1);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (40806, 1, 408, 6), (40805, 1, 408, 5), (40807, 1, 408, 7),
 (40906, 1, 409, 6), (40904, 1, 409, 4), (40907, 1, 409, 7),
 (41006, 1, 410, 6), (41004, 1, 410, 4), (41007, 1, 410, 7),
 (41106, 1, 411, 6), (41104, 1, 411, 4), (41107, 1, 411, 7);

-- rpt_SaleTaxReport3, the sale/purchase register (rpt_TravelReport has its controls less the WA
-- buttons and two filters; rpt_SaleTaxReport is an older copy): layout 1 of each button.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (412, 'Sales Register', 8, 0, 1, 412);
INSERT INTO vouchertype_reports (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType0_Id, PrintType1_Id,
    PrintType2_Id, PrintType3_Id, PrintType4_Id, PrintType5_Id, PrintType6_Id, PrintType7_Id, PrintType8_Id, PrintText1)
VALUES (412, 1, 1, 'rpt_SaleTaxReport3', 1, 1, 1, 1, 1, 1, 1, 1, 1, 'Sales Register');
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (41206, 1, 412, 6), (41204, 1, 412, 4), (41207, 1, 412, 7);

-- rpt_UpdateCost_Seq: income statement (layout 3); its income and expense account types and the
-- costing method are set in its vouchertype_reversestock row (costing by sequence, method 10).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (413, 'Income Statement', 8, 0, 1, 413);
INSERT INTO vouchertype_reversestock (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType3_Id, PrintType4_Id, UpdateMethod_id)
VALUES (413, 1, 1, 'rpt_UpdateCost_Seq', 3, 1, 10);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (41306, 1, 413, 6), (41305, 1, 413, 5), (41307, 1, 413, 7);
-- Its costing sequence (no screen writes it): 1 the perpetual average of the invoices' items (list
-- 19), then 4 walks the purchase and sale invoices' lines (201, 200) party by party, which changes no
-- cost (no consumption type: the list 19 is none) and logs each line when Do Logging is ticked.
INSERT INTO updatecosting_seq (vouchertype_id, company_id, fiscalyear_id, seq, item_prod, item_prod_vouchertypeid, issue_vouchertypeid)
VALUES (413, 1, 1, 1, '1', 19, ''), (413, 1, 1, 2, '4', 19, '201,200');

-- rpt_TrialStock3: stock balance (2 and 6 columns); its item lists are set in its row.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (414, 'Stock Balance', 8, 0, 1, 414);
INSERT INTO vouchertype_reports (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name)
VALUES (414, 1, 1, 'rpt_TrialStock3');
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (41406, 1, 414, 6), (41405, 1, 414, 5), (41407, 1, 414, 7);
