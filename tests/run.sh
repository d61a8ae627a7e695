#!/usr/bin/env bash
# Installs what a new machine lacks, starts the printer stand-in, builds and runs the tests.
set -euo pipefail
cd "$(dirname "$0")/.."
need=""
for p in mono-complete xvfb xauth cups printer-driver-cups-pdf fonts-ipafont-gothic fonts-ipafont-mincho; do
    dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
if [ -n "$need" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
# The printer is CUPS with its PDF printer, the default; it writes into ~/PDF of the printing user.
running() { lpstat -r 2>/dev/null | grep -q "scheduler is running"; }
running || cupsd
for i in $(seq 30); do running && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E
lpadmin -d PDF
export PDF_DIR="$(getent passwd "$(id -un)" | cut -d: -f6)/PDF"
dotnet build tests/tests.vbproj -nologo -v q
# A fresh HOME makes a fresh user, inside a new trial; MONO_IOMAP lets file calls take "\" paths.
export HOME="$(mktemp -d)" MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1280x1024x24" mono tests/bin/Debug/net48/tests.exe
