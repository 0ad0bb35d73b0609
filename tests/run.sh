#!/bin/bash
# Builds the program and its tests, makes fresh databases from db/ and runs the tests under Xvfb,
# in two halves side by side (a full run one after the other takes over an hour). Each half has its
# own database, display and temp folder (the printer stand-in's output). The stand-in services are
# shared: the tests that read what they received (mail, SMS) run in the first half, whose temp
# folder they keep their data in; the first half also holds the tests that need the database named
# retailer-basic (AdminTests).
set -euo pipefail
cd "$(dirname "${BASH_SOURCE[0]}")/.."
bash setup.sh --fresh
DB_NAME=retailer-second bash db/create.sh >/dev/null
dotnet build tests/DORNEMEX.Tests.vbproj -c Release -nologo -v q
(setsid mono stubs/bin/Release/net48/Stubs.exe serve </dev/null >/dev/null 2>&1 &)
export MONO_IOMAP=all
half() {
  local Server=$1; shift
  xvfb-run -n "$Server" -s "-screen 0 1280x1024x24" \
    mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe \
    tests/bin/Release/net48/DORNEMEX.Tests.exe -noshadow "$@"
}
FIRST="AdminTests CustomerListTests CustomersTests Invoice3Tests Invoice4Tests ServicesTests StartTests TradeSchemeTests"
SECOND="ChartOfAccountsTests CourierAndRiceReportTests FinanceTests ItemsTests MenuTests OverseasEmploymentTests ReportsTests RiceProcessingTests RiceSaleTests TradesTests"
classes() { for C in $1; do printf -- '-class\nDORNEMEX.Tests.%s\n' "$C"; done; }
SECOND_TMP=$(mktemp -d)
mapfile -t FirstArgs < <(classes "$FIRST")
mapfile -t SecondArgs < <(classes "$SECOND")
(DORNEMEX_DB=retailer-second TMPDIR=$SECOND_TMP half 95 "${SecondArgs[@]}" "$@" > "$SECOND_TMP/run.log" 2>&1) &
SecondPid=$!
Rc=0
half 94 "${FirstArgs[@]}" "$@" || Rc=1
wait $SecondPid || Rc=1
cat "$SECOND_TMP/run.log"
exit $Rc
