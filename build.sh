#!/usr/bin/env bash
# Installs what is missing (Debian packages), builds the client, its stand-ins and the tests, and runs
# the tests under Xvfb. Usage: ./build.sh
set -euo pipefail
cd "$(dirname "$0")"
need=""
for p in mono-devel libmono-system-windows-forms4.0-cil libmono-system-management4.0-cil \
         libmono-system-web4.0-cil gcc xvfb xauth fonts-wqy-microhei; do
  dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
if [ -n "$need" ]; then
  sudo=$([ "$(id -u)" = 0 ] || echo sudo)
  $sudo apt-get update -qq
  DEBIAN_FRONTEND=noninteractive $sudo apt-get install -y -qq $need
fi
dotnet build tests/EcsClient.Tests
export ALSA_CONFIG_PATH=/usr/share/alsa/alsa.conf:$PWD/stubs/asound.conf
status=0
xvfb-run -a -s "-screen 0 1280x800x24" dotnet test --no-build tests/EcsClient.Tests > test.log 2>&1 || status=$?
grep -v -e "BadMatch" -e "^X11 Error" -e "^  \(Request\|Resource ID\|Serial\|Hwnd\|Control\):" -e "^ *$" test.log || true
sed -n 's/.*Failed: *\([0-9]*\), Passed: *\([0-9]*\).*/\2 passed, \1 failed/p' test.log
exit $status
