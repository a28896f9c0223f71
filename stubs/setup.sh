#!/usr/bin/env bash
# Readies this machine, as root, for the build, the tests and the program: Mono, the display,
# CUPS with a cups-pdf printer as the printer's stand-in (each print lands as a PDF in ~/PDF),
# and the ticket web service stand-in on localhost. Safe to run again.
set -e
cd "$(dirname "$0")"
packages="mono-complete libgdiplus xvfb xauth cups printer-driver-cups-pdf"
missing=""
for p in $packages; do
    dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"
done
if [ -n "$missing" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends $missing
fi
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
    cupsd
    for i in $(seq 30); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 1; done
fi
if lpstat -d 2>&1 | grep -q "no system default"; then
    lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
    lpadmin -d PDF
fi
port=8089
if ! (exec 3<>/dev/tcp/localhost/$port) 2>/dev/null; then
    dotnet build TicketService/TicketService.vbproj
    setsid nohup mono TicketService/bin/Debug/net48/TicketService.exe $port >/tmp/ticketservice.log 2>&1 < /dev/null &
    for i in $(seq 30); do (exec 3<>/dev/tcp/localhost/$port) 2>/dev/null && break; sleep 1; done
fi
