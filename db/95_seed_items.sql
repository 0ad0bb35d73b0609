-- Seed of the items area: the item screen (Frm_Items3) in the menu, its settings row, the lists it
-- needs to be usable (categories, valuation methods, brands, origins, two groups, currencies),
-- the stock account an item is posted to, and admin's rights. Vouchertype ids 151-199.
-- Sizes (160: a size set heads its sizes) and colours (161) are lists too.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (151, 'Items', 3, 0, 1, 151),
 (152, 'Item Categories (items)', 2, 0, 1, 152), (153, 'Valuation Methods', 2, 0, 1, 153),
 (154, 'Brands', 2, 0, 1, 154), (155, 'Origins', 2, 0, 1, 155), (156, 'Item Group 1', 2, 0, 1, 156),
 (157, 'Item Group 2', 2, 0, 1, 157), (158, 'Item Currencies', 2, 0, 1, 158), (159, 'Stock Accounts', 2, 0, 1, 159),
 (160, 'Item Sizes', 2, 0, 1, 160), (161, 'Item Colours', 2, 0, 1, 161);

-- Frm_Items3 reads vouchertype_item (Setup_Vouchertype): the tree on and filled on opening,
-- units in an article, category shown, numbering per year and company, the item list as the
-- print (PrintType_Id 1), opening balances valued from quantity and rate.
INSERT INTO vouchertype_item (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  CategoryVoucherType_Id, ValuationVoucherType_Id, BrandVoucherType_Id, OriginVoucherType_Id,
  Group1VoucherType_Id, Group2VoucherType_Id, CurrencyVoucherType_Id, LocationVoucherType_Id, Coa_VouchertypeId,
  size_vouchertypeid, color_vouchertypeid,
  Treeview_visible, Refresh_Action, UnitInArticle_Visible, UnitInGroup_Visible, Category_Visible, HeadofArticle_visible,
  Unit_Visible, OB_visible, Scheme_Visible, Receipe2_Visible, DisplayNumberType_Id, PrintType_Id, OpeningValue_Locked,
  MaintenanceParameters_Visible, Brand_Visible, Origin_Visible, Group1_Visible, Group2_Visible, Currency_Visible, Retail_visible)
VALUES (151, 1, 1, 'Frm_Items3', '', 152, 153, 154, 155, 156, 157, 158, 101, 159, 160, 161,
  1, 2, 1, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);

INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable) VALUES
 (15201, 152, 1, 'GEN', 'General', 1, 1, 1, 1, 1), (15202, 152, 2, 'GRO', 'Grocery', 0, 1, 1, 1, 1),
 (15301, 153, 1, 'AVG', 'Average', 1, 1, 1, 1, 1), (15302, 153, 2, 'FIFO', 'FIFO', 0, 1, 1, 1, 1),
 (15401, 154, 1, 'NB', 'No Brand', 1, 1, 1, 1, 1), (15501, 155, 1, 'LOC', 'Local', 1, 1, 1, 1, 1),
 (15601, 156, 1, 'G1', 'General', 1, 1, 1, 1, 1), (15701, 157, 1, 'G2', 'General', 1, 1, 1, 1, 1),
 (15801, 158, 1, 'PKR', 'PKR', 1, 1, 1, 1, 1),
 (16101, 161, 1, 'RED', 'Red', 0, 1, 1, 1, 1), (16102, 161, 2, 'BLU', 'Blue', 0, 1, 1, 1, 1),
 (16103, 161, 3, 'BLK', 'Black', 0, 1, 1, 1, 1);
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable, head_coaid) VALUES
 (16001, 160, 1, 'STD', 'Standard', 1, 1, 1, 1, 0, 0),
 (16002, 160, 2, 'S', 'Small', 0, 1, 1, 1, 1, 16001), (16003, 160, 3, 'M', 'Medium', 0, 1, 1, 1, 1, 16001),
 (16004, 160, 4, 'L', 'Large', 0, 1, 1, 1, 1, 16001);

-- The account (postable) under which items' stock is carried.
INSERT INTO coa (coa_id, VoucherType_Id, fiscalyear_id, companies_id, coa_name, ispostable, head_coaid, coatype_id, Owner_Id)
VALUES (15901, 159, 1, 1, 'Stock in Trade', 1, 0, 1, 1);

-- admin: Add 1, Edit 2, Delete 3, Print 4, Search 5, Open 6, Setup 7.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (15101, 1, 151, 1), (15102, 1, 151, 2), (15103, 1, 151, 3), (15104, 1, 151, 4),
 (15105, 1, 151, 5), (15106, 1, 151, 6), (15107, 1, 151, 7);

-- Age units (162), the list a lab test parameter's age range is given in (Frm_ItemsTestParamAddEdit3).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (162, 'Item Age Units', 2, 0, 1, 162);
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable) VALUES
 (16201, 162, 1, 'Y', 'Years', 1, 1, 1, 1, 1), (16202, 162, 2, 'M', 'Months', 0, 1, 1, 1, 1),
 (16203, 162, 3, 'D', 'Days', 0, 1, 1, 1, 1);
UPDATE vouchertype_item SET AgeUnit_VoucherTypeId = 162 WHERE vouchertype_id = 151;

-- frm_ItemsCommission (163) reads vouchertype_itemcommission: items (151) under their categories
-- (152), the representatives (391), customers (140) under their zones (141) and types (112).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (163, 'Item Commission', 3, 0, 1, 163);
INSERT INTO vouchertype_itemcommission (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  Item_VoucherTypeId, ItemCategory_VoucherTypeId, Rep_VoucherTypeId, Cust_VouchertypeId, CustTypeVouchertype_Id, ZoneVoucherType_Id)
VALUES (163, 1, 1, 'frm_ItemsCommission', '', 151, 152, 391, 140, 112, 141);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (16301, 1, 163, 1), (16302, 1, 163, 2), (16303, 1, 163, 3), (16304, 1, 163, 4),
 (16305, 1, 163, 5), (16306, 1, 163, 6), (16307, 1, 163, 7);

-- A second entry of the item group list, for moving items between groups.
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable) VALUES
 (15602, 156, 2, 'G1P', 'Premium', 0, 1, 1, 1, 1);

-- The item screen's attachments panel (on the FTP server of 99_services.sql), and the item list
-- (151) its spare parts and the articles a part is applicable in are picked from.
UPDATE vouchertype_item SET fileattachment_visible = 1, SparePart_VouchertypeId = 151, ApplicableInArticle_VouchertypeId = 151
WHERE vouchertype_id = 151;
