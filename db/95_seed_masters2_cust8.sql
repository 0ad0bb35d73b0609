-- The customer screen's jobs and discounts tabs (after 95_seed_masters2.sql, which makes its
-- settings row): a job's parameters are the list 170, its discounts one per item brand (154).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (170, 'Job Parameters', 2, 0, 1, 170);
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable) VALUES
 (17001, 170, 1, 'VSL', 'Vessel', 1, 1, 1, 1, 1),
 (17002, 170, 2, 'REF', 'Reference', 0, 1, 1, 1, 1);
UPDATE vouchertype_cust SET Job_Prefix = 'JOB-', JobParameters_VoucherTypeId = 170, Brand_VoucherTypeId = 154
 WHERE vouchertype_id = 140;
