-- Stand-in for the messaging-account database that Common.RenewalAndWhatsApp.vb checks before a WhatsApp message
-- is sent (server: setting WaAccount_Server, database belralix, table wa, user wa). Every account
-- here has expired, so the senders stop at the program's own check ("WA-Account Expired").
-- create.sh loads this file with the main database as the current one: each user of the main
-- database gets an expired account row.
CREATE DATABASE IF NOT EXISTS belralix CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;

CREATE TABLE IF NOT EXISTS belralix.wa (
  user_name varchar(100) NOT NULL,
  wa_exp datetime NOT NULL,
  PRIMARY KEY (user_name)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

INSERT IGNORE INTO belralix.wa (user_name, wa_exp) SELECT user_name, '2000-01-01 00:00:00' FROM users;

CREATE USER IF NOT EXISTS 'wa'@'localhost' IDENTIFIED BY '<password>';
CREATE USER IF NOT EXISTS 'wa'@'127.0.0.1' IDENTIFIED BY '<password>';
GRANT SELECT ON belralix.* TO 'wa'@'localhost';
GRANT SELECT ON belralix.* TO 'wa'@'127.0.0.1';
FLUSH PRIVILEGES;
