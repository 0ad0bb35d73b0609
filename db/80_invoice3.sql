-- Area invoice3: what the gen-3 invoice screens read and write that the harvested
-- schema lacks. Composes with the harvest: only IF NOT EXISTS.

-- Frm_SaleTaxInvoice_Printing reads, from its own settings row, the invoice voucher type it
-- searches and prints (its field vouchertypeTrans_id2).
ALTER TABLE vouchertype_trans ADD COLUMN IF NOT EXISTS vouchertypeTrans_id2 int NOT NULL DEFAULT 0;

-- Columns of the invoice tables that hold numbers (ids, numbers in sequence, amounts): the
-- screens take the next id and number from their maximum and do arithmetic on them (Math.Abs in
-- Fill_Master / Fill_Detail), so they are numeric here. The same statements are in
-- db/80_invoice4.sql (area invoice4); running both changes nothing.
ALTER TABLE saletax_m
  MODIFY COLUMN saletaxm_id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN display_id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN customer_id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN cash_tendered decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN cash_adjusted decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN chq_adjusted decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN ChangeReturn decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN Saving decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN SellingExp decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN Delivery_Validity decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN edited int NOT NULL DEFAULT 0,
  MODIFY COLUMN printed int NOT NULL DEFAULT 0;

ALTER TABLE saletax_d
  MODIFY COLUMN saletaxm_id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN TempSaletaxD_Id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN seq_id int NOT NULL DEFAULT 0,
  MODIFY COLUMN Locationd_id int NOT NULL DEFAULT 0,
  MODIFY COLUMN locationDto_id int NOT NULL DEFAULT 0,
  MODIFY COLUMN rate_unitid int NOT NULL DEFAULT 0,
  MODIFY COLUMN RateCurrency_Id int NOT NULL DEFAULT 0,
  MODIFY COLUMN MaxRate_unitid int NOT NULL DEFAULT 0,
  MODIFY COLUMN carry decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN carry_unitid int NOT NULL DEFAULT 0,
  MODIFY COLUMN zakat_unitid int NOT NULL DEFAULT 0,
  MODIFY COLUMN tradeoffer decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN color_id int NOT NULL DEFAULT 0,
  MODIFY COLUMN size_id int NOT NULL DEFAULT 0,
  MODIFY COLUMN Contract_Id int NOT NULL DEFAULT 0,
  MODIFY COLUMN DcD_id bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN Job_SaleTaxdId bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN Order_SaleTaxdId bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN QtyIMEI_Id int NOT NULL DEFAULT 0,
  MODIFY COLUMN Qty_Type int NOT NULL DEFAULT 0,
  MODIFY COLUMN Trans_Type int NOT NULL DEFAULT 0;

-- Names the invoice screens compute in their line queries (aliases of joins and functions:
-- Fill_Detail's "... as multiplier_rate", "... as LocationD_Name"), which no code stores. As
-- columns of saletax_d they come back twice from "select saletax_d.*, ..." and the stored copy
-- (0 or '') hides the computed one, so a saved line loads with a rate factor of 0.
ALTER TABLE saletax_d
  DROP COLUMN IF EXISTS multiplier_rate,
  DROP COLUMN IF EXISTS LinkedBalQty,
  DROP COLUMN IF EXISTS ItemDisplay_Id,
  DROP COLUMN IF EXISTS LocationD_Name,
  DROP COLUMN IF EXISTS UomCarry_Name,
  DROP COLUMN IF EXISTS UomRate_Name,
  DROP COLUMN IF EXISTS UomZakat_Name;
