-- The log database rb_Log (Frm_Connect opens it as conn_Log); Common.Log (src/Common.ActivityLog.vb)
-- writes one row per event.
CREATE TABLE IF NOT EXISTS log (
  log_id int NOT NULL AUTO_INCREMENT,
  Vouchertype_Id int NOT NULL DEFAULT 0,
  User_Id int NOT NULL DEFAULT 0,
  AccessType varchar(50) NOT NULL DEFAULT '',
  Log_DateTime datetime NOT NULL,
  Detail text NOT NULL,
  PRIMARY KEY (log_id),
  KEY (User_Id, Log_DateTime)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
