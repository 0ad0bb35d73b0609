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
