-- Finance area (issues 12-14): tables and columns the finance screens read and write that the
-- harvested schema does not hold yet. Written to compose with it: CREATE TABLE IF NOT EXISTS and
-- ALTER TABLE ... ADD COLUMN IF NOT EXISTS only.

-- Frm_JV_Pending: the post-dated cheque register (header and one line per cheque).
CREATE TABLE IF NOT EXISTS vouchers_m_pending (
  voucher_id int NOT NULL,
  display_id int NOT NULL DEFAULT 0,
  description varchar(500) NOT NULL DEFAULT '',
  dated datetime NULL,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  vouchertype_id int NOT NULL DEFAULT 0,
  posted int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (voucher_id),
  KEY (vouchertype_id, fiscalyear_id, companies_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS vouchers_d_pending (
  voucher_id2 int NOT NULL,
  voucher_id int NOT NULL DEFAULT 0,
  seq_id int NOT NULL DEFAULT 0,
  coa_name varchar(255) NOT NULL DEFAULT '',
  narration varchar(500) NOT NULL DEFAULT '',
  currency_id int NOT NULL DEFAULT 0,
  amount decimal(18,4) NOT NULL DEFAULT 0,
  rep_id int NOT NULL DEFAULT 0,
  tag_id int NOT NULL DEFAULT 0,
  chq_detail varchar(100) NOT NULL DEFAULT '',
  chq_dated datetime NULL,
  DepositSlip_Detail varchar(100) NOT NULL DEFAULT '',
  Bank_Name varchar(150) NOT NULL DEFAULT '',
  Branch_Name varchar(150) NOT NULL DEFAULT '',
  Rec_From varchar(150) NOT NULL DEFAULT '',
  Clear_Date varchar(20) NOT NULL DEFAULT '1901-01-01',
  PRIMARY KEY (voucher_id2),
  KEY (voucher_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Per-user scratch table of the summary prints (Frm_JV_Pending summary).
CREATE TABLE IF NOT EXISTS tmp_acctrialclosingbalonly (
  id int NOT NULL AUTO_INCREMENT,
  coa_id int NOT NULL DEFAULT 0,
  Subscription varchar(255) NOT NULL DEFAULT '',
  Balance decimal(18,4) NOT NULL DEFAULT 0,
  User_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (id),
  KEY (User_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
