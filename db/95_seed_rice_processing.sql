-- Seed of the rice processing screen (Frm_ProcessingRice): vouchertype 526 and the
-- list of process job types (580, items) it picks from; the other lists are those of
-- db/95_seed_trades.sql (579 contractors, 551 parties, 575 articles, 573 crops, 574 brands,
-- 577 godowns) and its loadings are made against rice sale orders (522, db/95_seed_rice.sql).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (526, 'Rice Processing', 10, 0, 1, 526),
 (580, 'Process Job Types', 2, 0, 1, 580);

INSERT INTO vouchertype_processrice (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  ProcessContractor_VoucherTypeId, Customer_VoucherTypeId, fileattachment_visible, ftpServer_address, FinancialEntries,
  Article_VoucherTypeId, Brand_VoucherTypeId, Location_VoucherTypeId, ProcessJobType_VouchertypeId,
  PurchaseRice_VoucherTypeId, LinkWith_VoucherTypeId, crop_VoucherTypeId, PrintType_Id, Role_Id) VALUES
 (526, 1, 1, 'Frm_ProcessingRice', '', 579, 551, 1, '', 0, 575, 574, 577, 580, 521, 522, 573, 1, 1);

INSERT INTO items (item_id, item_name, ispostable, active, VoucherType_Id, fiscalyear_id, companies_id) VALUES
 (5801, 'Milling', 1, 1, 580, 1, 1),
 (5802, 'Sortex Cleaning', 1, 1, 580, 1, 1);

-- Rights of admin (user 1): right_id = vouchertype_id*100 + accesstype_id.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id)
SELECT v.vouchertype_id * 100 + a.accesstype_id, 1, v.vouchertype_id, a.accesstype_id
FROM vouchertype v JOIN access_types a ON a.accesstype_id IN (1, 2, 3, 4, 5, 6, 7, 9)
WHERE v.vouchertype_id = 526;
