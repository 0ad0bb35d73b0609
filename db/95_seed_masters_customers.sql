-- Seed: the customer screen (Frm_Customers3) in the menu, its settings row,
-- the lists it needs to be usable (zones; customer types, currencies and item categories are
-- the lists of the lookup screens, 112-114), the ledger head under which
-- new customers' accounts are made, and admin's rights. Vouchertype ids 140-199.

INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (140, 'Customers', 3, 0, 1, 140),
 (141, 'Zones', 2, 0, 1, 141),
 (145, 'Re-index Customers', 1, 0, 1, 145),
 (146, 'Trade Scheme Types', 2, 0, 1, 146),
 (148, 'Trade Schemes', 3, 0, 1, 148),
 (150, 'Re-index Items', 1, 0, 1, 150);

-- Frm_Customers3 reads vouchertype_cust (Setup_VoucherType): numbering per year and company,
-- folio left blank, a ledger account made under account 1 for a new customer, the customer list
-- as the print (PrintType_Id 3), the list in display id order; the subscription
-- tab on, its subscriptions opened in Frm_Subscription (voucher type 308); the list's cell column
-- captioned 'Cell No.', the name its SMS action reads.
INSERT INTO vouchertype_cust (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  ZoneVoucherType_Id, CustTypeVouchertype_Id, CurrencyVoucherType_Id, Coa_VouchertypeId,
  DisplayNumberType_Id, FolioType_Id, AutoCreateCoa_Enabled, LedgerAccHead_CoaId, PrintType_Id, Subscription_visible, Subscription_VoucherTypeId, OrderBy, Cell_Caption)
VALUES (140, 1, 1, 'Frm_Customers3', '', 141, 112, 114, 110, 1, 1, 1, 1, 3, 1, 308, 'customers.display_id', 'Cell No.');

INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable) VALUES
 (14001, 141, 1, 'CITY', 'City', 1, 1, 1, 1, 1),
 (14002, 112, 1, 'RET', 'Retail', 1, 1, 1, 1, 1),
 (14003, 112, 2, 'WHL', 'Wholesale', 0, 1, 1, 1, 1);

-- The sale party types of the customer's Type box (Frm_Customers3 Cmb_Type, saved as PartyType_Id).
-- No screen enters them (Data Migration reads them, Data Import carries them).
INSERT INTO salepartytype (company_id, fiscalyear_id, Sale_Party_Type, Sale_party_Detail) VALUES
 (1, 1, '1', 'Retailer'), (1, 1, '2', 'Wholesaler'), (1, 1, '3', 'Distributor');

-- Frm_Reindex_Customers reads no settings row; it is registered beside the customer screen.
INSERT INTO vouchertype_cust (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name)
VALUES (145, 1, 1, 'Frm_Reindex_Customers', '');

-- The columns that hold a customer id, which Frm_Reindex_Customers rewrites.
INSERT INTO customers_fk (fk_TableName, fk_FieldName) VALUES
 ('customer_pricelist', 'customer_id'), ('customer_opening', 'customer_Id'),
 ('customer_familymembers', 'customer_id'), ('customer_deliverydays', 'customer_id'),
 ('customer_discounts', 'Customer_Id'), ('customer_jobs', 'Customer_Id'), ('customer_pic', 'customer_id'),
 ('customer_shipmentcharges', 'customer_id'), ('saletax_m', 'customer_id'), ('salereceipt_m', 'customer_id'),
 ('subscription_m', 'customer_id'), ('transallowance_cust', 'customer_id'), ('customers', 'HeadCust_Id');

-- Frm_TransactionAllowance reads vouchertype_transallowance: its scheme types, the customers of
-- the customer screen, all items, the item categories.
INSERT INTO vouchertype_transallowance (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  TransAllowanceType_VoucherTypeId, Cust_VoucherTypeId, Item_VoucherTypeId, CategoryVoucherType_Id)
VALUES (148, 1, 1, 'Frm_TransactionAllowance', '', 146, 140, 0, 113);

-- The seven scheme types; their Display_Id (1-7) selects the fields of each.
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable) VALUES
 (14601, 146, 1, 'LA', 'Less Amount (tiers)', 1, 1, 1, 1, 1),
 (14602, 146, 2, 'LP', 'Less Percent (tiers)', 0, 1, 1, 1, 1),
 (14603, 146, 3, 'FR', 'Fixed Rate (tiers)', 0, 1, 1, 1, 1),
 (14604, 146, 4, 'BXGY', 'Buy X Get Y Free', 0, 1, 1, 1, 1),
 (14605, 146, 5, 'TO', 'Trade Offer %', 0, 1, 1, 1, 1),
 (14606, 146, 6, 'DD', 'Distributor Discount %', 0, 1, 1, 1, 1),
 (14607, 146, 7, 'SD', 'Sole Discount %', 0, 1, 1, 1, 1),
 (14701, 113, 1, 'GEN', 'General', 1, 1, 1, 1, 1);

-- Frm_Reindex_Items reads no settings row; it is registered in the items' table.
INSERT INTO vouchertype_item (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name)
VALUES (150, 1, 1, 'Frm_Reindex_Items', '');

-- The columns that hold an item id, which Frm_Reindex_Items rewrites.
INSERT INTO items_fk (fk_TableName, fk_FieldName) VALUES
 ('items', 'head_Itemid'), ('items_unit', 'item_id'), ('items_opening', 'item_id'), ('items_sizes', 'item_id'),
 ('items_colors', 'item_id'), ('items_pic', 'item_id'), ('items_spareparts', 'item_id'), ('item_params', 'item_id'),
 ('items_maintenanceparam', 'item_id'), ('items_natureofcomplain', 'item_id'),
 ('items_receipe_m', 'item_id'), ('items_receipe_d', 'item_id'), ('items_receipe2_m', 'item_id'), ('items_receipe2_d', 'item_id'),
 ('items_commission_item', 'Item_Id'), ('customer_pricelist', 'item_id'), ('saletax_d', 'item_id'), ('purchase_d', 'item_id'),
 ('salerice_articles_d', 'item_id'), ('trans_manifestcolumns', 'item_id'),
 ('transallowance', 'Item_Id'), ('transallowance', 'Free_ItemId'), ('transallowance_item', 'item_id'),
 ('transallowance_itemhead', 'Item_Id'),
 ('processrice_input', 'item_id'), ('processrice_loading', 'item_id'), ('processrice_output_by', 'item_id'),
 ('processrice_output_core', 'item_id'), ('processrice_output_dustpowder', 'item_id');

-- The head (not postable) of the customers' ledger accounts.
INSERT INTO coa (coa_id, VoucherType_Id, fiscalyear_id, companies_id, coa_name, ispostable, head_coaid, coatype_id, Owner_Id)
VALUES (1, 110, 1, 1, 'Customers', 0, 0, 1, 1);

-- admin: Add 1, Edit 2, Delete 3, Print 4, Search 5, Open 6, Setup 7, SMS 9.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (14001, 1, 140, 1), (14002, 1, 140, 2), (14003, 1, 140, 3), (14004, 1, 140, 4),
 (14005, 1, 140, 5), (14006, 1, 140, 6), (14007, 1, 140, 7), (14009, 1, 140, 9),
 (14506, 1, 145, 6),
 (14801, 1, 148, 1), (14802, 1, 148, 2), (14803, 1, 148, 3), (14805, 1, 148, 5), (14806, 1, 148, 6),
 (15006, 1, 150, 6);
