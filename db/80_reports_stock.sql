-- Reports area, stock ledger layouts (rpt_LedgerStock3, layouts 4-8, 10, 13, 15-17): the columns
-- their procedures (db/85_reports_stock_procs.sql) and the screen's own SQL read and write.

-- The ledger's invoice line, signed quantity and rate (QtyC, CostC), and what the FIFO layouts
-- copy from it into tmp_stkledgerfifo (Update_StockLedger_FIFO_V3).
ALTER TABLE tmp_stkledgerserial
  ADD COLUMN IF NOT EXISTS saletaxd_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CostC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Display_id varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customer_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Attrib1 varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Attrib3 varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Attrib4 varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Attrib5 varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS q_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Currency_Id int NOT NULL DEFAULT 0;

-- The FIFO routine updates one received row at a time by Primary_Id: each row needs its own.
ALTER TABLE tmp_stkledgerfifo MODIFY Primary_Id int NOT NULL AUTO_INCREMENT PRIMARY KEY;

-- Layouts 7 and 8 (tax ledger of finished goods / store material): the ledger's rows with the tax
-- of their invoice line.
CREATE TABLE IF NOT EXISTS tmp_stkledgertax (
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE tmp_stkledgertax
  ADD COLUMN IF NOT EXISTS user_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS locationd_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS saletaxm_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS saletaxd_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS display_id varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS dated datetime NULL,
  ADD COLUMN IF NOT EXISTS OB varchar(5) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS qty_in decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS qty_out decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS balance decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rate decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS value_in decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS value_out decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tax_percent decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tax_value decimal(18,4) NOT NULL DEFAULT 0;

-- Layout 13 (rice ledger, proc_stkRiceLedger): each rice movement by lot with the running bags
-- and net weight of its godown and article.
ALTER TABLE tmp_stkriceledger
  ADD COLUMN IF NOT EXISTS dated datetime NULL,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS crop_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS brand_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bags_qty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS gross_wt decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS emptybag_wt decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS net_wt decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bal_bags decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bal_net_wt decimal(18,4) NOT NULL DEFAULT 0;
