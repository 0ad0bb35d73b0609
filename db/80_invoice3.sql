-- Area invoice3 (issue 11): what the gen-3 invoice screens read and write that the harvested
-- schema lacks. Composes with the harvest: only IF NOT EXISTS.

-- Frm_SaleTaxInvoice_Printing reads, from its own settings row, the invoice voucher type it
-- searches and prints (its field vouchertypeTrans_id2).
ALTER TABLE vouchertype_trans ADD COLUMN IF NOT EXISTS vouchertypeTrans_id2 int NOT NULL DEFAULT 0;
