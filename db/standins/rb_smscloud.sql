-- Stand-in for the cloud SMS database (Connect_Cloud of Frm_SaleTaxInvoice3 and 4: server
-- setting SmsCloud_Server, database setting SmsCloud_Database): the queue the invoices insert
-- messages into (sms) and the message templates they read (sms_Strings), with the two database
-- logins the code names.
CREATE DATABASE IF NOT EXISTS rb_smscloud CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;

CREATE TABLE IF NOT EXISTS rb_smscloud.sms (
  sms_id int NOT NULL AUTO_INCREMENT,
  number varchar(50) NOT NULL DEFAULT '',
  message text NOT NULL DEFAULT '',
  owner_id int NOT NULL DEFAULT 0,
  Create_DateTime datetime NULL,
  PRIMARY KEY (sms_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS rb_smscloud.sms_strings (
  smsString_id int NOT NULL,
  SmsString_Text text NOT NULL DEFAULT '',
  PRIMARY KEY (smsString_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The templates the invoices choose by SmsToSend_Id (@@1 sender, @@2 invoice, @@3 amount, @@4 date).
INSERT IGNORE INTO rb_smscloud.sms_strings (smsString_id, SmsString_Text) VALUES
  (1, '@@1 invoice @@2 of Rs. @@3 on @@4'),
  (2, 'Dear customer, your invoice @@2 of Rs. @@3 dated @@4. @@1'),
  (3, 'Thank you for shopping at @@1. Invoice @@2, Rs. @@3, @@4'),
  (4, '@@1: invoice @@2 of Rs. @@3 on @@4');

CREATE USER IF NOT EXISTS '<USER>'@'localhost' IDENTIFIED BY '<PASSWORD>';
CREATE USER IF NOT EXISTS '<USER>'@'127.0.0.1' IDENTIFIED BY '<PASSWORD>';
CREATE USER IF NOT EXISTS '<user>'@'localhost' IDENTIFIED BY '<password>';
CREATE USER IF NOT EXISTS '<user>'@'127.0.0.1' IDENTIFIED BY '<password>';
GRANT SELECT, INSERT ON rb_smscloud.* TO '<USER>'@'localhost';
GRANT SELECT, INSERT ON rb_smscloud.* TO '<USER>'@'127.0.0.1';
GRANT SELECT, INSERT ON rb_smscloud.* TO '<user>'@'localhost';
GRANT SELECT, INSERT ON rb_smscloud.* TO '<user>'@'127.0.0.1';
FLUSH PRIVILEGES;
