-- Reports area, costing: columns the costing screens read that the harvested
-- schema does not hold yet.

-- rpt_UpdateCost_FE maps raw materials (source) to the process product (target) per process
-- (1 oil, 2 tin, 3 plastic).
ALTER TABLE items_internalmap
  ADD COLUMN IF NOT EXISTS processtype_id int NOT NULL DEFAULT 0;

-- One row a month of a process (and of one process product in _item): opening, material
-- debited to the process, material returned, closing stock counted, production and its rate.
ALTER TABLE tmp_processbalances
  ADD COLUMN IF NOT EXISTS to_date datetime NULL,
  ADD COLUMN IF NOT EXISTS user_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS opening_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS opening_value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS debit_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS debit_value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS returned_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS returned_value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS closing_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS closing_value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS production_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS production_value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS production_rate decimal(18,4) NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS tmp_processbalances_item LIKE tmp_processbalances;
ALTER TABLE tmp_processbalances_item
  ADD COLUMN IF NOT EXISTS to_date datetime NULL,
  ADD COLUMN IF NOT EXISTS user_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS opening_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS opening_value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS debit_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS debit_value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS returned_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS returned_value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS closing_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS closing_value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS production_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS production_value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS production_rate decimal(18,4) NOT NULL DEFAULT 0;

-- rpt_UpdateCost_Seq's costing sequence: step 4 (party-wise issue cost) reads these lists.
ALTER TABLE updatecosting_seq
  ADD COLUMN IF NOT EXISTS issue_vouchertypeid varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS partyOB_vouchertypeid varchar(255) NOT NULL DEFAULT '';
