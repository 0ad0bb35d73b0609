-- Settings the seed's screens need to do their jobs on the database as shipped.
-- Each holds the list or value the program's own screens would fill; the
-- user changes them in each screen's Setup tab (the reports' and the invoice's Setup grids, the
-- item screen's) or in Configuration (Frm_ConfigData, the vouchertype_* rows).

-- Column types as their readers need them: every screen reads the party list's
-- Multidimensional_Address as an Integer (0 one address line, 1 building and flat); the
-- vouchers' Against_VoucherTypeId and the stock reports' Item_VoucherTypeId are lists of voucher
-- types ("vouchertype_id in (...)").
UPDATE vouchertype_cust SET Multidimensional_Address = '0' WHERE Multidimensional_Address = '';
ALTER TABLE vouchertype_cust MODIFY COLUMN `Multidimensional_Address` int NOT NULL DEFAULT 0;
ALTER TABLE vouchertype_transacc MODIFY COLUMN `Against_VoucherTypeId` varchar(255) NOT NULL DEFAULT '0';
ALTER TABLE vouchertype_reports MODIFY COLUMN `Item_VoucherTypeId` varchar(255) NOT NULL DEFAULT '0';

-- A receipt is settled against the sale invoices of both screens (200 and the gen-3 250).
UPDATE vouchertype_transacc SET Against_VoucherTypeId = '200,250' WHERE vouchertype_id = 302;

-- The accounts an invoice posts its other side to: sales (a sale), purchases (a purchase) and the
-- sales tax, each under a head of its account type (chart of accounts list 110, active).
INSERT INTO coa (coa_id, VoucherType_Id, fiscalyear_id, companies_id, coa_name, ispostable, head_coaid, coatype_id, Owner_Id, active) VALUES
 (9601, 110, 1, 1, 'Income', 0, 0, 4, 1, 1), (9602, 110, 1, 1, 'Sales', 1, 9601, 4, 1, 1),
 (9603, 110, 1, 1, 'Cost of Sales', 0, 0, 5, 1, 1), (9604, 110, 1, 1, 'Purchases', 1, 9603, 5, 1, 1),
 (9605, 110, 1, 1, 'Duties and Taxes', 0, 0, 2, 1, 1), (9606, 110, 1, 1, 'Sales Tax', 1, 9605, 2, 1, 1);
-- A new subscribable's revenue account (its screen's Add starts with it; its Setup changes it).
UPDATE vouchertype_item SET LedgerAcc_CoaId = 9602 WHERE vouchertype_id = 309;

-- The invoice screen (gen 4): its contra accounts (also set by its own pickers), the tags (392)
-- and representatives (391) its list's Change Tag / Change Rep offer, the vouchers an invoice is
-- settled against (receipts for a sale, payments for a purchase, the party's own: dropdown type 1
-- lists the open vouchers of the party's account), the line's item history button, and the
-- currencies (390) the vouchers post in, so a party's invoices and receipts net in its ledger.
UPDATE vouchertype_trans SET ContraGainCoa_Id = 9602, ContraGst1Coa_Id = 9606, Against_VoucherTypeId = 302 WHERE vouchertype_id = 200;
UPDATE vouchertype_trans SET ContraGainCoa_Id = 9604, ContraGst1Coa_Id = 9606, Against_VoucherTypeId = 301 WHERE vouchertype_id = 201;
UPDATE vouchertype_trans SET Against_DropdownDetailTypeId = 1, AgainstCoaLink = 1 WHERE vouchertype_id IN (200, 201);
UPDATE vouchertype_trans SET Tag_VouchertypeId = 392, Rep_VoucherTypeId = 391, CurrencyVoucherType_Id = 390 WHERE vouchertype_id IN (200, 201, 202);
UPDATE vouchertype_trans SET ItemHistory_Visible = 1 WHERE vouchertype_id IN (200, 201, 202, 250);
-- The SMS text the sale invoices send when SMS at print is turned on: the seeded text 4.
UPDATE vouchertype_trans SET SmsToSend_Id = 4 WHERE vouchertype_id IN (200, 250);
-- A line's tax % is taken on its value after the discounts (2; 1 before them), on the invoices
-- that show the tax column (0 left a typed % without its tax).
UPDATE vouchertype_trans SET GstApplyOnBeforeOrAfterDiscount = 2 WHERE vouchertype_id IN (200, 201, 202, 250);

-- The company's messaging account (API type 1, the only one the senders know): each WhatsApp
-- button sends through it and stops at its check ("WA-Account Expired").
UPDATE companies SET WA_api_TypeId = 1, WA_api_Param1 = 'WHATSAPP_API_KEY' WHERE companies_id = 1;

-- Item openings are posted to the stock table (entry type 1), as the invoices post their lines, so
-- the stock balance (read from that table) and the entry-based stock ledger agree. The invoices'
-- item lists (19, gen 3: 254) keep their items under the item categories (152), as the item
-- screen's list (151) does.
UPDATE vouchertype_item SET StockEntries = 1 WHERE vouchertype_id IN (151, 19, 254);
UPDATE vouchertype_item SET CategoryVoucherType_Id = 152 WHERE vouchertype_id IN (19, 254) AND CategoryVoucherType_Id = 0;
-- A new item of these lists starts with the stock account (their Setup's ledger account; with 0 an
-- item saved so had no account, and showing it stopped at its DBNull account name).
UPDATE vouchertype_item SET LedgerAcc_CoaId = 15901 WHERE vouchertype_id IN (151, 19, 254);

-- Reports: the stock ledger's and stock balance's items (the item lists of the item screen and of
-- the invoices) under their categories; pending transactions: delivery-note lines (202) not yet
-- taken onto a sale invoice (200); the registers list the vouchers of their screens (sale invoices
-- 200, purchase contracts 507, repair orders 504, sale receipts 307), the sales register's pickers
-- the sale invoices' customers (210) and items (19); contract production's
-- departments are parties of the customers list (210).
UPDATE vouchertype_reports SET Item_VoucherTypeId = '151,19,254', ItemType_VoucherTypeId = 152 WHERE vouchertype_id IN (407, 414);
UPDATE vouchertype_reports SET baseTrans_VoucherType_Id = 202, DetailLinked_VoucherTypeId = '202', DetailLinked_crosscheck_vouchertypeid = '200' WHERE vouchertype_id = 402;
UPDATE vouchertype_reports SET baseTrans_VoucherType_Id = 200, Party_VoucherTypeId = 210, Item_VoucherTypeId = '19' WHERE vouchertype_id = 412;
-- The trial balance's tags (shown as the user turns them on) are the vouchers' tag list (392).
UPDATE vouchertype_reports SET Tag_VoucherTypeId = 392 WHERE vouchertype_id = 400;
UPDATE vouchertype_reports SET baseTrans_VoucherType_Id = 507 WHERE vouchertype_id = 409;
UPDATE vouchertype_reports SET baseTrans_VoucherType_Id = 307 WHERE vouchertype_id = 411;
UPDATE vouchertype_reportrepairorder SET baseTrans_VoucherType_Id = 504 WHERE vouchertype_id = 410;
UPDATE vouchertype_contprod SET party_VouchertypeId = 210 WHERE vouchertype_id = 408;
-- The income statement and the reverse stock balance count the accounts of the chart's Revenue (4)
-- and Expenses (5) types; the poultry gross profit its Expenses.
UPDATE vouchertype_reversestock SET Income1_CoaTypeId = 4, Expence_CoaTypeId = 5 WHERE vouchertype_id IN (413, 417);
UPDATE vouchertype_reversestock SET Expence_CoaTypeId = 5 WHERE vouchertype_id = 404;
