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

-- Numbers the harvest typed as text. The code numbers rows with MAX(column)+1
-- (Common.NextAvailableID, the voucher suffix, the folio, the job number) and lists lines
-- ORDER BY seq_id: on text, MAX('9','10') is '9', so the 11th row got the 10th's number, and
-- line 10 sorted before line 2. Ids, display numbers, line sequences and the ids joined to
-- them are integers (bigint: the re-index tools move ids past the int range).
ALTER TABLE coa MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE coa_d MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE complain_maintenanceparam MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE contract MODIFY `contract_id` bigint NOT NULL DEFAULT 0, MODIFY `display_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE contract_pic MODIFY `contract_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE couriershipments MODIFY `display_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers MODIFY `customer_id` bigint NOT NULL DEFAULT 0, MODIFY `Display_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_deliverydays MODIFY `customer_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_discounts MODIFY `Customer_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_familymembers MODIFY `customer_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_jobs MODIFY `Customer_Id` bigint NOT NULL DEFAULT 0, MODIFY `Display_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_opening MODIFY `customer_Id` bigint NOT NULL DEFAULT 0, MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_pic MODIFY `customer_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_pricelist MODIFY `customer_id` bigint NOT NULL DEFAULT 0, MODIFY `rate_unitid` bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_shipmentcharges MODIFY `customer_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE employees_m MODIFY `Display_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE employee_experience MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE employee_qualifications MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE employee_resignation MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE hotelroom_trans MODIFY `display_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE items MODIFY `display_id` bigint NOT NULL DEFAULT 0, MODIFY `Size_Id` bigint NOT NULL DEFAULT 0, MODIFY `TaxMethod_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE items_colors MODIFY `color_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE items_maintenanceparam MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE items_natureofcomplain MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE items_opening MODIFY `rate_UnitId` bigint NOT NULL DEFAULT 0, MODIFY `RateCurrency_Id` bigint NOT NULL DEFAULT 0, MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE items_receipe_d MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE items_receipe_m MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE items_sizes MODIFY `size_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE items_unit MODIFY `rate_UnitId` bigint NOT NULL DEFAULT 0, MODIFY `RateCurrency_Id` bigint NOT NULL DEFAULT 0, MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE log_updatecosting MODIFY `display_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE oep_candidates MODIFY `display_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE processrice MODIFY `customer_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE processrice_input MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE processrice_loading MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE processrice_output_by MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE processrice_output_core MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE processrice_output_dustpowder MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE processrice_output_service MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE repairorder MODIFY `customer_id` bigint NOT NULL DEFAULT 0, MODIFY `display_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE repairorder_d MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE salerice_articles_d MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE salerice_m MODIFY `customer_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE salerice_services_d MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE saletaxm_pic MODIFY `saletaxm_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE saletax_d MODIFY `TaxMethod_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE saletax_dpic MODIFY `saletaxd_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE saletax_d_assettag MODIFY `saletaxd_id` bigint NOT NULL DEFAULT 0, MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE saletax_d_jobs MODIFY `Job_SaleTaxdId` bigint NOT NULL DEFAULT 0, MODIFY `saletaxd_id` bigint NOT NULL DEFAULT 0, MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE saletax_m MODIFY `Inv_Folio` bigint NOT NULL DEFAULT 0;
ALTER TABLE saletax_mpic MODIFY `saletaxm_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE saletax_m_settlement MODIFY `saletaxm_id` bigint NOT NULL DEFAULT 0, MODIFY `seq_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE subscription_duedates MODIFY `customer_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance MODIFY `Customer_id` bigint NOT NULL DEFAULT 0, MODIFY `display_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance_cust MODIFY `customer_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE transferrice MODIFY `display_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE veh_calibration_chart MODIFY `Display_Id` bigint NOT NULL DEFAULT 0;
-- Sequences listed in their order (ORDER BY): an item's units by level, the costing steps.
ALTER TABLE items_unit MODIFY `level` int NOT NULL DEFAULT 0;
ALTER TABLE updatecosting_seq MODIFY `seq` int NOT NULL DEFAULT 0;
