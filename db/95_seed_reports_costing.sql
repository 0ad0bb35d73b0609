-- Reports area, costing: the costing screens in the menu (Reports), their
-- vouchertype_reversestock rows and admin's rights (right_id = vouchertype_id * 100 + accesstype_id;
-- 6 Open, 5 Search, 4 Print, 7 Setup). The item lists and vouchertypes they cost are set in their
-- rows (Setup); the costing method is 10 (perpetual average, proc_ItemPerpetualAVCO_v3). On
-- rpt_UpdateCost_FE PrintType1_Id shows the oil process reports, 2 the tin and plastic ones, 3 the
-- finished stock and gross profit reports.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (415, 'Process Costing', 8, 0, 1, 415),
 (416, 'BOM Costing', 8, 0, 1, 416);
INSERT INTO vouchertype_reversestock (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType1_Id, PrintType2_Id,
    PrintType3_Id, PrintType4_Id, UpdateMethod_id)
VALUES (415, 1, 1, 'rpt_UpdateCost_FE', 1, 1, 1, 1, 10),
       (416, 1, 1, 'rpt_BOMupdateCosting', 1, 1, 1, 1, 10);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (41506, 1, 415, 6), (41505, 1, 415, 5), (41507, 1, 415, 7),
 (41606, 1, 416, 6), (41605, 1, 416, 5), (41607, 1, 416, 7);

-- rpt_TrialReverseStock: income statement (layout 3, also sent by WhatsApp) and the
-- perpetual average costing of its raw-material list.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (417, 'Reverse Stock Balance', 8, 0, 1, 417);
INSERT INTO vouchertype_reversestock (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType3_Id, PrintType4_Id, UpdateMethod_id)
VALUES (417, 1, 1, 'rpt_TrialReverseStock', 3, 1, 10);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (41706, 1, 417, 6), (41705, 1, 417, 5), (41707, 1, 417, 7);
