#!/bin/bash
# Prepares this machine for the program: MariaDB running with the setting the program needs,
# the databases made from db/ (when missing, or always with --fresh), and the "MySQL ODBC 5.1
# Driver" that Frm_Connect looks for, registered in Mono's registry as that driver's installer
# registers it in the Windows registry (here it is Debian's MariaDB ODBC driver, odbc-mariadb).
set -euo pipefail
HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"

CNF=/etc/mysql/mariadb.conf.d/60-dornemex.cnf
if ! cmp -s "$HERE/db/dornemex-server.cnf" "$CNF"; then
  cp "$HERE/db/dornemex-server.cnf" "$CNF"
  service mariadb restart >/dev/null || true
fi
if ! mysqladmin -uroot status >/dev/null 2>&1; then
  service mariadb start >/dev/null || (mysqld_safe >/dev/null 2>&1 &)
  for i in $(seq 30); do mysqladmin -uroot status >/dev/null 2>&1 && break; sleep 1; done
fi
# A server that was killed can come back with a system table crashed (seen: mysql.proc, whose index
# then misses rows, so a recreated database's routines stand twice and calling one fails).
mysqlcheck -uroot --auto-repair --silent mysql >/dev/null || true
if [ "${1:-}" = "--fresh" ] || ! mysql -uroot -e 'use `retailer-basic`' 2>/dev/null; then
  bash "$HERE/db/create.sh" >/dev/null
fi

KEY="/etc/mono/registry/LocalMachine/software/odbc/odbcinst.ini/mysql odbc 5.1 driver"
mkdir -p "$KEY"
cat > "$KEY/values.xml" <<XML
<values>
<value name="Driver"
type="string">$(ls /usr/lib/*/odbc/libmaodbc.so | head -1)</value>
</values>
XML

# FTP (Debian's proftpd, apt proftpd-core libpam-pwdfile) on 127.0.0.1:21 for the attachments,
# the shared invoices and reports and the backup upload: virtual users, the user names and
# passwords stubs/local.config gives the program (one user is named with two passwords, so two
# password files checked through PAM), all sharing one tree /srv/dornemex-ftp. The addresses kept in the
# database (ftpServer_address) point at it through the seed (db/99_services.sql), the others
# through stubs/local.config.
FTP_ETC=/etc/dornemex-ftp
FTP_ROOT=/srv/dornemex-ftp
mkdir -p "$FTP_ETC"
mkdir -p "$FTP_ROOT"/{attachments,backup,docs/htdocs/pdf,files,ledger-share}
chown -R ftp:"$(id -g ftp)" "$FTP_ROOT"
: > "$FTP_ETC/passwd"; : > "$FTP_ETC/passwd2"; : > "$FTP_ETC/users"; chmod 600 "$FTP_ETC/users"
while IFS=' ' read -r FILE FTP_USER FTP_PASSWORD; do
  echo "$FTP_USER:$(openssl passwd -1 "$FTP_PASSWORD")" >> "$FTP_ETC/$FILE"
  echo "$FTP_USER:x:$(id -u ftp):$(id -g ftp)::$FTP_ROOT:/bin/false" >> "$FTP_ETC/users"
done <<'USERS'
passwd ftpuser@files.example FTP_PASSWORD_PLACEHOLDER
passwd ftp_user@files.example FTP_PASSWORD_PLACEHOLDER
passwd2 ftp_user@files.example FTP_PASSWORD
passwd <FTP_USER> <FTP_PASSWORD>
passwd <ftp-user> <ftp-password>
passwd FTP_USER_PLACEHOLDER FTP_PASSWORD_PLACEHOLDER
passwd FTP_USER FTP_PASSWORD
passwd YOUR_FTP_USER YOUR_FTP_PASSWORD
passwd reports@files.example <FTP_PASSWORD>
passwd uploader@files.example <FTP_PASSWORD>
passwd backup backup
USERS
cat > /etc/pam.d/dornemex-ftp <<PAM
auth sufficient pam_pwdfile.so pwdfile=$FTP_ETC/passwd
auth sufficient pam_pwdfile.so pwdfile=$FTP_ETC/passwd2
auth required pam_deny.so
account required pam_permit.so
PAM
cat > "$FTP_ETC/proftpd.conf" <<CONF
ServerName "dornemex-ftp"
ServerType standalone
DefaultAddress 127.0.0.1
Port 21
User proftpd
Group nogroup
PidFile /run/dornemex-ftp.pid
ScoreboardFile /run/dornemex-ftp.scoreboard
DelayTable none
WtmpLog off
UseIPv6 off
RequireValidShell off
AuthOrder mod_auth_pam.c* mod_auth_file.c
AuthPAMConfig dornemex-ftp
AuthUserFile $FTP_ETC/users
DefaultRoot ~
Umask 022
PassivePorts 40000 40100
SystemLog /var/log/dornemex-ftp.log
<Directory />
  AllowOverwrite on
</Directory>
CONF
# Ours runs with its own pid file; a proftpd that the package started with its default
# configuration holds port 21 with the system's users, so it is stopped first.
if ! { [ -f /run/dornemex-ftp.pid ] && kill -0 "$(cat /run/dornemex-ftp.pid)" 2>/dev/null; }; then
  service proftpd stop >/dev/null 2>&1 || pkill -x proftpd || true
  for i in $(seq 10); do (exec 3<>/dev/tcp/127.0.0.1/21) 2>/dev/null || break; sleep 1; done
  proftpd -c "$FTP_ETC/proftpd.conf" </dev/null >/dev/null 2>&1
fi

# Mono's file dialog opens on the user's Desktop folder and stops at '"<home>/Desktop" does not
# exist' where the folder is missing (a fresh machine's root has none).
mkdir -p "$HOME/Desktop"

# The screens' font, "Microsoft Sans Serif" 8.25, is not on Linux: fontconfig gave Mono DejaVu Sans,
# which measures 7 x 14 for the designers' 6 x 13, so Mono scaled every screen by 7/6 and controls
# placed side by side overlapped (Hotel Services' Show Results lay under its finder table).
# Liberation Sans (Debian's fonts-liberation, Arial's metrics) measures 6 x 13: the screens keep
# their designed sizes.
cat > /etc/fonts/conf.d/60-dornemex-mssansserif.conf <<'XML'
<?xml version="1.0"?>
<!DOCTYPE fontconfig SYSTEM "fonts.dtd">
<fontconfig>
  <alias binding="same">
    <family>Microsoft Sans Serif</family>
    <accept><family>Liberation Sans</family></accept>
  </alias>
</fontconfig>
XML
