#!/usr/bin/env bash
# Starts a private CUPS scheduler (Debian's cupsd, its own folder and socket, no network) with one file printer,
# GT_ARCHIVO, the default, writing each job's PostScript to $GT_CUPS_DIR/out/GT_ARCHIVO.ps. Mono's
# System.Drawing.Printing (and so the VB6 Printer stand-in) finds it through libcups when
# CUPS_SERVER=$GT_CUPS_DIR/cups.sock is exported. ghostscript reads the text back (gs -sDEVICE=txtwrite).
set -euo pipefail
d=${GT_CUPS_DIR:-/tmp/gt-cups}
export CUPS_SERVER=$d/cups.sock
if lpstat -r 2>/dev/null | grep -q "is running"; then exit 0; fi
if ! command -v cupsd >/dev/null || ! command -v gs >/dev/null; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups ghostscript >/dev/null
fi
mkdir -p "$d"/{conf,spool,cache,state,tmp,log,out}
chmod 1777 "$d/out"
cat > "$d/conf/cupsd.conf" <<CONF
Listen $d/cups.sock
LogLevel warn
WebInterface No
Browsing No
<Location />
  Order allow,deny
  Allow all
</Location>
CONF
cat > "$d/conf/cups-files.conf" <<CONF
ServerRoot $d/conf
RequestRoot $d/spool
CacheDir $d/cache
StateDir $d/state
TempDir $d/tmp
ErrorLog $d/log/error_log
AccessLog $d/log/access_log
PageLog $d/log/page_log
Printcap $d/printcap
FileDevice Yes
CONF
cupsd -c "$d/conf/cupsd.conf" -s "$d/conf/cups-files.conf"
for i in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.1; done
# A raw queue sends nothing to a file device; the generic PostScript driver passes the job through pstops.
lpadmin -p GT_ARCHIVO -E -v "file://$d/out/GT_ARCHIVO.ps" -m drv:///sample.drv/generic.ppd 2>/dev/null
lpadmin -d GT_ARCHIVO
