#!/bin/bash
# Starts or stops a private CUPS with one PDF printer queue (Debian's printer-driver-cups-pdf),
# so PrinterSettings.InstalledPrinters lists it and a printed ticket lands as a PDF file.
#
# Usage: scripts/printer.sh start|stop
#
# Meant to run as root inside the namespaces ./run makes (unshare -n -m): cupsd listens only on
# a Unix socket, and cups-pdf's fixed config file /etc/cups/cups-pdf.conf is bind-mounted, in
# that mount namespace only, by one that writes into the tickets folder.
# Clients (lpstat, the programs through libcups) reach cupsd with CUPS_SERVER=$MM_CUPS_DIR/cups.sock.
#
# Settings (environment):
#   MM_CUPS_DIR     config, spool, logs and socket of this cupsd (required; user lp must be able
#                   to enter it, so not under a private home)
#   MM_TICKETS_DIR  where printed PDFs land (<repo>/.run/tickets)
#   MM_PRINTER      queue name (PDF)
set -e

REPO=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
DIR=${MM_CUPS_DIR:?MM_CUPS_DIR must name a directory}
TICKETS=${MM_TICKETS_DIR:-$REPO/.run/tickets}
PRINTER=${MM_PRINTER:-PDF}
export CUPS_SERVER=$DIR/cups.sock

die() { echo "printer.sh: $*" >&2; exit 1; }
running() { LC_ALL=C lpstat -r 2>/dev/null | grep -qx "scheduler is running"; }

start() {
    local i
    mkdir -p "$DIR"/{conf,spool,cache,state,tmp,log,pdf-spool} "$TICKETS"
    chmod 755 "$DIR"
    cat > "$DIR/conf/cups-files.conf" <<EOF
ServerRoot $DIR/conf
RequestRoot $DIR/spool
CacheDir $DIR/cache
StateDir $DIR/state
TempDir $DIR/tmp
ErrorLog $DIR/log/error_log
AccessLog $DIR/log/access_log
PageLog $DIR/log/page_log
SystemGroup root
EOF
    cat > "$DIR/conf/cupsd.conf" <<EOF
Listen $DIR/cups.sock
Browsing Off
WebInterface No
DefaultAuthType None
<Location />
  Order allow,deny
  Allow all
</Location>
<Policy default>
  <Limit All>
    Order allow,deny
    Allow all
  </Limit>
</Policy>
EOF
    cat > "$DIR/cups-pdf.conf" <<EOF
Out $TICKETS
AnonDirName $TICKETS
Spool $DIR/pdf-spool
Log $DIR/log
EOF
    mount --bind "$DIR/cups-pdf.conf" /etc/cups/cups-pdf.conf ||
        die "cannot bind-mount cups-pdf.conf (run inside unshare -m as root)"

    cupsd -f -c "$DIR/conf/cupsd.conf" -s "$DIR/conf/cups-files.conf" </dev/null >>"$DIR/log/cupsd.out" 2>&1 &
    echo $! > "$DIR/cupsd.pid"
    # lpstat -r exits 0 even while the scheduler is not yet up: its answer is what counts.
    for i in $(seq 1 50); do
        running && break
        sleep 0.2
    done
    running || die "cupsd does not answer, see $DIR/log"
    lpadmin -p "$PRINTER" -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>&1 |
        { grep -v "deprecated" >&2 || true; }
    lpstat -v "$PRINTER" >/dev/null 2>&1 || die "queue $PRINTER was not created"
    echo "CUPS: queue $PRINTER, socket $CUPS_SERVER, PDFs in $TICKETS"
}

stop() {
    local pid i
    if [ -f "$DIR/cupsd.pid" ]; then
        pid=$(cat "$DIR/cupsd.pid")
        kill "$pid" 2>/dev/null || true
        for i in $(seq 1 50); do
            kill -0 "$pid" 2>/dev/null || break
            sleep 0.2
        done
    fi
    umount /etc/cups/cups-pdf.conf 2>/dev/null || true
    rm -rf "$DIR"
}

case $1 in
    start) start ;;
    stop) stop ;;
    *) echo "Usage: $0 start|stop" >&2; exit 2 ;;
esac
