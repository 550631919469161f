#!/usr/bin/env bash
# Starts the library's example: MariaDB with the sample operator, an SMTP server on localhost:2525
# (Python's smtpd) that prints each mail of the envelope button to example/poczta.log, and the example.
set -euo pipefail
cd "$(dirname "$0")/.."
source scripts/setup.sh
mariadb CDN < example/operator.sql
command -v python3 >/dev/null || apt-get install -y python3
dotnet build example/Przyklad.vbproj
python3 -u -m smtpd -n -c DebuggingServer localhost:2525 > example/poczta.log 2>&1 &
trap 'kill $!' EXIT
echo "Operator JAN, password haslo. The envelope's mail is printed to example/poczta.log"
if [ -n "${DISPLAY:-}" ]; then
  mono example/bin/Debug/net48/Przyklad.exe
else
  xvfb-run -a mono example/bin/Debug/net48/Przyklad.exe
fi
