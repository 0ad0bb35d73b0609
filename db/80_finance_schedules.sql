-- Finance area, payment schedules: Frm_Schedule_PaymentReceipt lists the entry
-- types it splits from Against_VoucherTypeId as an id list ("where vouchertype_id in (...)"), so
-- the setting holds a comma-separated list (vouchers and invoices), not one number.
ALTER TABLE vouchertype_schtrans MODIFY COLUMN `Against_VoucherTypeId` varchar(255) NOT NULL DEFAULT '0';
