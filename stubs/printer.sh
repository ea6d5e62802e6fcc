#!/usr/bin/env bash
# Stand-in printer: a CUPS queue whose output goes nowhere (/dev/null). Mono's printing lists the
# CUPS printers, so page setup and printing need one; this machine has no printer device.
# It has a driver (the generic sample PPD), because a raw queue has no paper sizes.
# Running it again does no harm.
set -euo pipefail
conf=/etc/cups/cups-files.conf
if ! grep -q '^FileDevice Yes' "$conf"; then
    echo 'FileDevice Yes' >> "$conf"
    pkill -x cupsd || true
    while pgrep -x cupsd > /dev/null; do sleep 0.2; done
fi
pgrep -x cupsd > /dev/null || cupsd
for _ in $(seq 50); do lpstat -r > /dev/null 2>&1 && break; sleep 0.2; done
lpadmin -p NullPrinter -E -v file:///dev/null -m drv:///sample.drv/generic.ppd
lpadmin -d NullPrinter
