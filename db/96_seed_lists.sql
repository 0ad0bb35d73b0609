-- The lists the screens' pickers read, each registered as the screen that keeps its
-- table, with the settings of the registered sibling list of that screen and admin's rights, so
-- that its menu item opens it and what it saves is what the pickers offer. Loaded after the area
-- seeds (95_*), which make the lists, their rows and the siblings' settings rows.
--   parties (customers.vouchertype_id)      Frm_Customers3    settings as Customers (140)
--   items (items.vouchertype_id)            Frm_Items3        settings as Items (151)
--   accounts (coa.vouchertype_id)           Frm_COA           settings as Chart of Accounts (110)
--   lookup lists (customer_type rows)       Frm_CustomerTypes settings as Customer Types (112)
-- And admin holds Restore from Zip (22), so every screen the menu registers can be granted in
-- Users and Rights (it offers only the screens the signed-in user holds).

-- Menu items are told apart by name (the menu lists them under their heading by name only).
UPDATE vouchertype SET vouchertype_name = 'Customers (invoices)' WHERE vouchertype_id = 210;
UPDATE vouchertype SET vouchertype_name = 'Items (invoices)' WHERE vouchertype_id = 19;
UPDATE vouchertype SET vouchertype_name = 'Customers (gen 3)' WHERE vouchertype_id = 253;
UPDATE vouchertype SET vouchertype_name = 'Items (gen 3)' WHERE vouchertype_id = 254;
UPDATE vouchertype SET vouchertype_name = 'Currencies (rates)' WHERE vouchertype_id = 30;
UPDATE vouchertype SET vouchertype_name = 'Currencies (invoices)' WHERE vouchertype_id = 232;
UPDATE vouchertype SET vouchertype_name = 'Currencies (finance)' WHERE vouchertype_id = 390;
UPDATE vouchertype SET vouchertype_name = 'Currencies (trades)' WHERE vouchertype_id = 554;

-- Parties. The trade lists get a settings row like the invoices' party lists (no building
-- addresses, no jobs); the trade parties' buildings are the complaint screen's (566), which
-- reads them from this row; trade parties take no subscriptions.
INSERT INTO vouchertype_cust (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  Multidimensional_Address, Job_Visible, Subscription_visible, BuildingVoucherType_Id)
SELECT v.vouchertype_id, 1, 1, '', '', '0', 0, 0, IF(v.vouchertype_id = 551, 566, 0)
  FROM vouchertype v WHERE v.vouchertype_id IN (550, 551, 555, 557, 562, 564, 578, 579);
-- The customer screen's own settings, as for Customers: numbering, a ledger account made under
-- the customers' head, zones, types, currencies, brands, job parameters, the list print and order,
-- attachments. What the picking screens read from a list's row (address kind, jobs, subscriptions,
-- buildings, credit limit) stays the list's own.
UPDATE vouchertype_cust l JOIN vouchertype_cust s
    ON s.vouchertype_id = 140 AND s.FiscalYear_Id = l.FiscalYear_Id AND s.Company_Id = l.Company_Id
   SET l.BaseObject_Name = s.BaseObject_Name, l.ZoneVoucherType_Id = s.ZoneVoucherType_Id,
       l.CustTypeVouchertype_Id = s.CustTypeVouchertype_Id, l.CurrencyVoucherType_Id = s.CurrencyVoucherType_Id,
       l.Coa_VouchertypeId = s.Coa_VouchertypeId, l.DisplayNumberType_Id = s.DisplayNumberType_Id,
       l.FolioType_Id = s.FolioType_Id, l.AutoCreateCoa_Enabled = s.AutoCreateCoa_Enabled,
       l.LedgerAccHead_CoaId = s.LedgerAccHead_CoaId, l.PrintType_Id = s.PrintType_Id, l.OrderBy = s.OrderBy,
       l.Cell_Caption = s.Cell_Caption, l.fileattachment_visible = s.fileattachment_visible,
       l.Job_Prefix = s.Job_Prefix, l.JobParameters_VoucherTypeId = s.JobParameters_VoucherTypeId,
       l.Brand_VoucherTypeId = s.Brand_VoucherTypeId, l.sellingallowance_VouchertypeId = s.sellingallowance_VouchertypeId
 WHERE l.vouchertype_id IN (210, 211, 253, 394, 550, 551, 555, 557, 562, 564, 578, 579);
-- The finance parties' types are the list 'Party Types'. Subscriptions (308) are taken by the
-- finance parties only: the invoices' parties show no subscription tab (without a subscription
-- voucher type its grid has no columns, and showing a party stopped at "Index was out of range").
UPDATE vouchertype_cust SET CustTypeVouchertype_Id = 396 WHERE vouchertype_id = 394;
UPDATE vouchertype_cust SET Subscription_visible = 0 WHERE vouchertype_id IN (210, 211, 253);

-- Items. The trade and rice item lists get a settings row like the invoices' item list (no sizes
-- or colours); then the item screen's own settings, as for Items, but spare parts and the articles
-- a part is applicable in come from the list itself. Sizes and colours stay the list's own (the
-- invoices read them from this row).
INSERT INTO vouchertype_item (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name, Size_Visible, color_visible)
SELECT v.vouchertype_id, 1, 1, '', '', 0, 0 FROM vouchertype v WHERE v.vouchertype_id IN (567, 568, 575, 576, 580);
UPDATE vouchertype_item l JOIN vouchertype_item s
    ON s.vouchertype_id = 151 AND s.FiscalYear_Id = l.FiscalYear_Id AND s.Company_Id = l.Company_Id
   SET l.BaseObject_Name = s.BaseObject_Name, l.CategoryVoucherType_Id = s.CategoryVoucherType_Id,
       l.ValuationVoucherType_Id = s.ValuationVoucherType_Id, l.BrandVoucherType_Id = s.BrandVoucherType_Id,
       l.OriginVoucherType_Id = s.OriginVoucherType_Id, l.Group1VoucherType_Id = s.Group1VoucherType_Id,
       l.Group2VoucherType_Id = s.Group2VoucherType_Id, l.CurrencyVoucherType_Id = s.CurrencyVoucherType_Id,
       l.LocationVoucherType_Id = s.LocationVoucherType_Id, l.Coa_VouchertypeId = s.Coa_VouchertypeId,
       l.AgeUnit_VoucherTypeId = s.AgeUnit_VoucherTypeId, l.Treeview_visible = s.Treeview_visible,
       l.Refresh_Action = s.Refresh_Action, l.UnitInArticle_Visible = s.UnitInArticle_Visible,
       l.UnitInGroup_Visible = s.UnitInGroup_Visible, l.Category_Visible = s.Category_Visible,
       l.HeadofArticle_visible = s.HeadofArticle_visible, l.Unit_Visible = s.Unit_Visible, l.OB_visible = s.OB_visible,
       l.Scheme_Visible = s.Scheme_Visible, l.Receipe2_Visible = s.Receipe2_Visible,
       l.DisplayNumberType_Id = s.DisplayNumberType_Id, l.PrintType_Id = s.PrintType_Id,
       l.OpeningValue_Locked = s.OpeningValue_Locked, l.MaintenanceParameters_Visible = s.MaintenanceParameters_Visible,
       l.Brand_Visible = s.Brand_Visible, l.Origin_Visible = s.Origin_Visible, l.Group1_Visible = s.Group1_Visible,
       l.Group2_Visible = s.Group2_Visible, l.Currency_Visible = s.Currency_Visible, l.Retail_visible = s.Retail_visible,
       l.fileattachment_visible = s.fileattachment_visible,
       l.SparePart_VouchertypeId = l.vouchertype_id, l.ApplicableInArticle_VouchertypeId = l.vouchertype_id
 WHERE l.vouchertype_id IN (19, 254, 567, 568, 575, 576, 580);

-- Accounts: the items' stock accounts (159), a chart of its own.
CREATE TEMPORARY TABLE tmp_lists SELECT * FROM vouchertype_coa WHERE vouchertype_id = 110;
UPDATE tmp_lists SET vouchertype_id = 159, Setting_Id = 0;
INSERT INTO vouchertype_coa SELECT * FROM tmp_lists;
DROP TEMPORARY TABLE tmp_lists;

-- Lookup lists.
CREATE TEMPORARY TABLE tmp_lists SELECT v.vouchertype_id AS list_id, s.*
  FROM vouchertype v JOIN vouchertype_setup s ON s.vouchertype_id = 112
 WHERE v.vouchertype_id IN (30, 31, 32, 33, 141, 146, 152, 153, 154, 155, 156, 157, 158, 160, 161, 162, 170,
                            230, 231, 232, 255, 256, 257, 390, 391, 392, 393, 395, 396, 397,
                            552, 553, 554, 556, 558, 559, 560, 561, 563, 565, 566, 569, 570, 571, 572, 573, 574, 577);
UPDATE tmp_lists SET vouchertype_id = list_id, Setting_Id = 0;
ALTER TABLE tmp_lists DROP COLUMN list_id;
INSERT INTO vouchertype_setup SELECT * FROM tmp_lists;
DROP TEMPORARY TABLE tmp_lists;

-- admin's rights on each list: those it holds on the sibling (right_id = vouchertype_id*100 +
-- accesstype_id).
INSERT INTO rights (right_id, user_id, module_id, accesstype_id)
SELECT v.vouchertype_id * 100 + r.accesstype_id, 1, v.vouchertype_id, r.accesstype_id
  FROM vouchertype v
  JOIN (SELECT 'Frm_Customers3' AS screen, 140 AS sibling UNION ALL SELECT 'Frm_Items3', 151
        UNION ALL SELECT 'Frm_COA', 110 UNION ALL SELECT 'Frm_CustomerTypes', 112) k
  JOIN rights r ON r.user_id = 1 AND r.module_id = k.sibling
 WHERE v.vouchertype_id <> k.sibling
   AND (EXISTS (SELECT 1 FROM vouchertype_cust c WHERE c.vouchertype_id = v.vouchertype_id AND c.BaseObject_Name = k.screen)
     OR EXISTS (SELECT 1 FROM vouchertype_item i WHERE i.vouchertype_id = v.vouchertype_id AND i.BaseObject_Name = k.screen)
     OR EXISTS (SELECT 1 FROM vouchertype_coa a WHERE a.vouchertype_id = v.vouchertype_id AND a.BaseObject_Name = k.screen)
     OR EXISTS (SELECT 1 FROM vouchertype_setup t WHERE t.vouchertype_id = v.vouchertype_id AND t.BaseObject_Name = k.screen))
   AND NOT EXISTS (SELECT 1 FROM rights h WHERE h.user_id = 1 AND h.module_id = v.vouchertype_id);

INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES (2206, 1, 22, 6);

-- The lookup screen (Frm_CustomerTypes) lists a list's parents (ispostable=0, head_coaid 0) and
-- the entries under them (ispostable=1, head_coaid the parent), as its Add Parent and Add Child
-- file them. The lists whose pickers read all their rows (dashboard panels, panel types and
-- periods, genders, embassies, case statuses, valuation methods) keep their seeded rows as
-- parents; the other lists' pickers offer entries only (ispostable=1): their rows go under a
-- parent named as the list, added after them (the rows dragged onto it), so that a picker that
-- reads a whole list by number or in its order of entry still offers the seeded rows first.
UPDATE customer_type SET ispostable = 0
 WHERE ispostable = 1 AND head_coaid = 0 AND VoucherType_Id IN (31, 32, 33, 64, 69, 70, 153);
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           fiscalyear_id, company_id, owner_Id, ispostable, head_coaid)
SELECT (SELECT MAX(customertype_id) FROM customer_type) + ROW_NUMBER() OVER (ORDER BY v.vouchertype_id),
       v.vouchertype_id, (SELECT MAX(t.Display_Id) + 1 FROM customer_type t WHERE t.VoucherType_Id = v.vouchertype_id),
       '', v.vouchertype_name, 1, 1, 1, 0, 0
  FROM vouchertype v
 WHERE EXISTS (SELECT 1 FROM vouchertype_setup s WHERE s.vouchertype_id = v.vouchertype_id AND s.BaseObject_Name = 'Frm_CustomerTypes')
   AND EXISTS (SELECT 1 FROM customer_type t WHERE t.VoucherType_Id = v.vouchertype_id AND t.ispostable = 1 AND t.head_coaid = 0);
UPDATE customer_type t JOIN customer_type g ON g.VoucherType_Id = t.VoucherType_Id AND g.ispostable = 0 AND g.head_coaid = 0
   SET t.head_coaid = g.customertype_id
 WHERE t.ispostable = 1 AND t.head_coaid = 0;
