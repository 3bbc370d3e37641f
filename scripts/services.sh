#!/usr/bin/env bash
# Starts PostgreSQL and CUPS (with cups-pdf as the default printer) when they are not running.
set -u
pg_lsclusters -h 2>/dev/null | grep -q online || pg_ctlcluster 15 main start 2>/dev/null || service postgresql start
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
    service cups start 2>/dev/null || /usr/sbin/cupsd
    for i in $(seq 1 20); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.5; done
fi
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E 2>/dev/null || lpadmin -p PDF -v cups-pdf:/ -E
lpadmin -d PDF
