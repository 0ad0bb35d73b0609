-- Seed of the rice mill screens beyond db/95_seed_trades.sql: vouchertype ids 522-549
-- (the lists 550-579 are registered there).

INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (522, 'Rice Sale Orders', 10, 0, 1, 522),
 (523, 'Rice Loading', 10, 0, 1, 523),
 (524, 'Rice Sale Invoices', 10, 0, 1, 524);

-- Role 1 sale order from the godown, role 2 loading (uplifting) against those orders, role 3
-- invoice with every column; each prints its own layout.
INSERT INTO vouchertype_salerice (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  Article_VoucherTypeId, Brand_VoucherTypeId, crop_VoucherTypeId, Customer_VoucherTypeId, ExtraServices_Visible,
  fileattachment_visible, FinancialEntries, ftpServer_address, LinkWith_VoucherTypeId, Location_VoucherTypeId,
  PrintType_Id, Role_Id) VALUES
 (522, 1, 1, 'Frm_SaleRice', '', 575, 574, 573, 551, 1, 0, 0, '', '', 577, 1, 1),
 (523, 1, 1, 'Frm_SaleRice', '', 575, 574, 573, 551, 0, 0, 0, '', '522', 577, 2, 2),
 (524, 1, 1, 'Frm_SaleRice', '', 575, 574, 573, 551, 1, 0, 0, '', '', 577, 3, 3);

-- Rights of admin (user 1): right_id = vouchertype_id*100 + accesstype_id.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id)
SELECT v.vouchertype_id * 100 + a.accesstype_id, 1, v.vouchertype_id, a.accesstype_id
FROM vouchertype v JOIN access_types a ON a.accesstype_id IN (1, 2, 3, 4, 5, 6, 7, 9)
WHERE v.vouchertype_id IN (522, 523, 524);

-- Rice purchase report (rpt_PurchaseRiceReport) over the rice purchases (521): general,
-- item-wise and party-wise layouts, the pickers on the purchase screen's lists.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (525, 'Rice Purchase Report', 8, 0, 1, 525);
INSERT INTO vouchertype_reportpurchaserice (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  baseTrans_VoucherType_Id, Party_VoucherTypeId, Article_VoucherTypeId, PackingMaterial_VoucherTypeId,
  CommissionAgent_VoucherTypeId, LabourContractor_VoucherTypeId, UnloadingContractor_VoucherTypeId,
  OtherServicesCont_VoucherTypeId, Crop_VoucherTypeId, Location_VoucherTypeId, Brand_VoucherTypeId,
  PrintType1_Id, PrintType2_Id, PrintType3_Id, ProcessCont_visible, ProcessJobType_visible) VALUES
 (525, 1, 1, 'rpt_PurchaseRiceReport', '', 521, 551, 575, 576, 578, 579, 579, 579, 573, 577, 574, 1, 1, 1, 0, 0);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id)
SELECT v.vouchertype_id * 100 + a.accesstype_id, 1, v.vouchertype_id, a.accesstype_id
FROM vouchertype v JOIN access_types a ON a.accesstype_id IN (4, 6, 7)
WHERE v.vouchertype_id = 525;
