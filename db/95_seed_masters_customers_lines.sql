-- The customer screen's jobs and discounts tabs (after 95_seed_masters_customers.sql, which makes its
-- settings row): a job's parameters are the list 170, its discounts one per item brand (154).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (170, 'Job Parameters', 2, 0, 1, 170);
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable) VALUES
 (17001, 170, 1, 'VSL', 'Vessel', 1, 1, 1, 1, 1),
 (17002, 170, 2, 'REF', 'Reference', 0, 1, 1, 1, 1);
UPDATE vouchertype_cust SET Job_Prefix = 'JOB-', JobParameters_VoucherTypeId = 170, Brand_VoucherTypeId = 154
 WHERE vouchertype_id = 140;

-- The attachment panel shown (files kept on the FTP server of ftpServer_address, db/99_services.sql),
-- and the trade schemes (148) read from the customer's single price list (print type 5) and the
-- sale invoices' line editors (200, gen 3: 250); these apply them once their TO_Active,
-- distdisc_Active and soledisc_Active are turned on (off as seeded).
UPDATE vouchertype_cust SET fileattachment_visible = 1, sellingallowance_VouchertypeId = 148 WHERE vouchertype_id = 140;
UPDATE vouchertype_trans SET sellingallowance_VouchertypeId = 148 WHERE vouchertype_id IN (200, 250);
