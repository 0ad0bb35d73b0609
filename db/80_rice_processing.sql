-- Rice mill processing (Frm_ProcessingRice and its line dialogs): what the screen
-- reads and writes beyond the harvest (db/50_trades.sql, db/05_vouchertype_settings.sql).

-- The job's header: its numbering, owner, parties and job type, and the totals the screen shows
-- (written by Update_Contract_Master, listed by the search).
ALTER TABLE processrice
  DROP COLUMN IF EXISTS processcontractor_name,
  MODIFY COLUMN customer_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS input_weight decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS output_weight decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS loss_weight decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS milling_charges decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS services_charges decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dustpowder_value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS contractor_bill decimal(18,4) NOT NULL DEFAULT 0,
  ADD KEY IF NOT EXISTS processrice_voucher (vouchertype_id, fiscalyear_id, company_id, display_id);

-- The lines: each belongs to its job (processrice_id); the harvest guessed name columns from the
-- aliases Fill_All gives its joins, which as table columns come first in "table.*" and hide the
-- joined names; the program never writes them. Lines are ordered by seq_id, a number.
ALTER TABLE processrice_input
  DROP COLUMN IF EXISTS location_name, DROP COLUMN IF EXISTS brand_name, DROP COLUMN IF EXISTS crop_name,
  MODIFY COLUMN Milling decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN seq_id int NOT NULL DEFAULT 0,
  ADD KEY IF NOT EXISTS processrice_input_m (processrice_id);
ALTER TABLE processrice_loading
  DROP COLUMN IF EXISTS brand_name, DROP COLUMN IF EXISTS Crop_name,
  MODIFY COLUMN seq_id int NOT NULL DEFAULT 0,
  ADD KEY IF NOT EXISTS processrice_loading_m (processrice_id);
ALTER TABLE processrice_output_core
  DROP COLUMN IF EXISTS location_name, DROP COLUMN IF EXISTS brand_name, DROP COLUMN IF EXISTS Crop_name,
  ADD COLUMN IF NOT EXISTS processrice_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS weight decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN seq_id int NOT NULL DEFAULT 0,
  ADD KEY IF NOT EXISTS processrice_output_core_m (processrice_id);
ALTER TABLE processrice_output_by
  DROP COLUMN IF EXISTS Crop_name,
  ADD COLUMN IF NOT EXISTS processrice_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS weight decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN seq_id int NOT NULL DEFAULT 0,
  ADD KEY IF NOT EXISTS processrice_output_by_m (processrice_id);
ALTER TABLE processrice_output_dustpowder
  ADD COLUMN IF NOT EXISTS processrice_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS weight decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN seq_id int NOT NULL DEFAULT 0,
  ADD KEY IF NOT EXISTS processrice_output_dustpowder_m (processrice_id);
ALTER TABLE processrice_output_service
  ADD COLUMN IF NOT EXISTS Amount decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN seq_id int NOT NULL DEFAULT 0,
  ADD KEY IF NOT EXISTS processrice_output_service_m (processrice_id);

-- Its settings row (Setup_VoucherType): the lists it picks from, defaults, what is shown, the
-- sale types a loading is made against and the print layout.
ALTER TABLE vouchertype_processrice
  ADD COLUMN IF NOT EXISTS ProcessContractor_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Customer_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fileattachment_visible int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ftpServer_address varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS FinancialEntries int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Article_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Brand_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Location_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ProcessJobType_VouchertypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PurchaseRice_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LinkWith_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS crop_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PrintType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Role_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ProcessContractor_DefaultId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Customer_DefaultId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ProcessJobType_DefaultId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ProcessContractor_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS Customer_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS ProcessJobType_Visible int NOT NULL DEFAULT 1;

-- Rice stock by lot (proc_stkRiceBal) and a job's milled output still to load
-- (proc_stkRiceOutputBal), per user, as the input and loading dialogs read them.
ALTER TABLE tmp_stkricebalance
  ADD COLUMN IF NOT EXISTS Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS crop_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS brand_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bag_packing decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bags_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS gross_wt decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS emptybag_wt decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS net_wt decimal(18,4) NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS tmp_stkriceoutputbalance LIKE tmp_stkricebalance;
