#!/usr/bin/env bash
# Stand-in für den Drucker: CUPS mit der Warteschlange "PDF" (cups-pdf) als Standarddrucker.
# Gedruckte Seiten landen als PDF-Dateien unter ~/PDF. Mehrfach aufrufbar.
set -euo pipefail
# lpstat -r endet auch ohne laufenden Scheduler mit 0; entscheidend ist, was es ausgibt
läuft() { [ "$(LC_ALL=C lpstat -r 2>/dev/null)" = "scheduler is running" ]; }
if ! läuft; then
    cupsd
    for i in $(seq 1 50); do läuft && break; sleep 0.2; done
fi
if ! lpstat -p PDF >/dev/null 2>&1; then
    lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
fi
lpoptions -d PDF >/dev/null
