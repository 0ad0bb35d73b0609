-- Gaps found by checking the names the in-build code uses (its SQL strings and its .Item("x") /
-- ("x") reads) against a database made from the files before this one. Loaded after every area's
-- schema and seed, so each table it changes is there.

-- Invoice lines' value addition (Frm_SaleTaxInvoice3/4, Frm_ShowItemDetails3/4): one row per
-- line that has an addition (the screens fall back to "no addition" for a line with no row),
-- filtered by saletaxm_id and saletaxd_id. The addition is the line's share of the vouchers
-- raised against the invoice plus its carry (saletax_d.ValueAdded, written by
-- Update_ValueAdditionRationalized), the landed rate the one written beside it.
CREATE OR REPLACE VIEW qry_saletax_landedcost AS
  SELECT saletax_d.saletaxm_id, saletax_d.saletaxd_id,
         saletax_d.ValueAdded AS ValueAddition_Rationalized,
         saletax_d.RateAfterValueAddition AS LandedCostCarton
  FROM saletax_d
  WHERE saletax_d.ValueAdded <> 0;

-- The extra expenses of each invoice line (Common.Update_AvgCost adds ExtraExp_Rationalized / qty
-- to the line's landed cost through a LEFT JOIN on saletaxd_id): every line, with its share of
-- the invoice's freight and of the expense vouchers raised against it (0 when none).
CREATE OR REPLACE VIEW qry_saletaxextraexp_rationalized AS
  SELECT saletax_d.saletaxd_id,
         saletax_d.Freight_Rationalized + saletax_d.ValueAdded AS ExtraExp_Rationalized
  FROM saletax_d;

-- Columns read and named by in-build code that no earlier file holds.
-- The item search lists of Frm_SaleTaxInvoice_Printing and rpt_LedgerStock3 show items.discounted_price.
ALTER TABLE items ADD COLUMN IF NOT EXISTS discounted_price decimal(18,4) NOT NULL DEFAULT 0,
  -- Frm_Items3's description tab (Rtf text; the screen takes NULL as empty).
  ADD COLUMN IF NOT EXISTS description text NULL;
-- Frm_Items3's nature-of-complaint tab lists each row's id and name.
ALTER TABLE items_natureofcomplain ADD COLUMN IF NOT EXISTS items_natureOfComplain_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS NatureOfComplain_Name varchar(255) NOT NULL DEFAULT '';
-- rpt_UpdateCost_Seq: the voucher types that issue to and open the party of a costing step,
-- each a list of ids read through FIND_IN_SET.
ALTER TABLE updatecosting_seq ADD COLUMN IF NOT EXISTS issue_vouchertypeid varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS partyOB_vouchertypeid varchar(255) NOT NULL DEFAULT '';
