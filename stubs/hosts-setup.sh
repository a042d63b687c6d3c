#!/bin/bash
# Sets up the stand-ins for the hosts the program reaches besides SQL Server, on this machine, as root.
# Idempotent and fast on a second run. Installs nothing: needs the Debian packages cups,
# printer-driver-cups-pdf, openssl, ca-certificates, gcc and Mono's ca-certificates-mono (part of
# mono-complete), and the dotnet SDK.
#  - Mail server mail.hostalmiravista.example:25 (ReservaRest): a hosts entry to 127.0.0.1, a self-signed
#    certificate that Mono trusts through its certificate store, and the stand-in in stubs/Mail, which
#    stores each message as a .eml file in $MAIL_DIR.
#  - Receipt printer POS-80B (Facturar): a CUPS queue of that name that writes each job as a PDF in $PDF_DIR.
#  - File viewer: stubs/bin/xdg-open, which records in $XDG_OPEN_LOG what it was asked to open, and
#    stubs/ShellOpen/shellopen.so, built here, which makes Mono 6.8's Process.Start(document) run it.
#    Run mono with stubs/bin first on PATH and LD_PRELOAD=stubs/ShellOpen/shellopen.so.
# Environment: MAIL_DIR (default /tmp/selbevel-mail), PDF_DIR (default /tmp/selbevel-pdf),
# XDG_OPEN_LOG (default /tmp/xdg-open.log).
set -e
HERE="$(cd "$(dirname "$0")" && pwd)"
MAIL_DIR="${MAIL_DIR:-/tmp/selbevel-mail}"
PDF_DIR="${PDF_DIR:-/tmp/selbevel-pdf}"
XDG_OPEN_LOG="${XDG_OPEN_LOG:-/tmp/xdg-open.log}"
MAIL_HOST=mail.hostalmiravista.example
CERT=/usr/local/share/ca-certificates/selbevel-mail.crt
KEY=/etc/ssl/private/selbevel-mail.key
PIDFILE=/run/selbevel-mail.pid
MAIL_LOG=/tmp/selbevel-mail.log
DLL="$HERE/Mail/bin/Release/net10.0/Mail.dll"

# Hosts entry for the mail server.
grep -qE "^[^#]*[[:space:]]$MAIL_HOST([[:space:]]|\$)" /etc/hosts || echo "127.0.0.1 $MAIL_HOST" >> /etc/hosts

# Certificate, trusted by the system and, through the mono-keystore hook (cert-sync), by Mono.
if [ ! -s "$CERT" ] || [ ! -s "$KEY" ]; then
    mkdir -p "$(dirname "$CERT")" "$(dirname "$KEY")"
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=$MAIL_HOST" \
        -addext "subjectAltName=DNS:$MAIL_HOST" -keyout "$KEY" -out "$CERT" 2>/dev/null
    chmod 600 "$KEY"
    update-ca-certificates >/dev/null 2>&1
    cert-sync --quiet /etc/ssl/certs/ca-certificates.crt >/dev/null
fi

# Mail stand-in: built when its sources are newer, restarted when it was rebuilt or the folder changed.
if [ ! -f "$DLL" ] || [ -n "$(find "$HERE/Mail" -maxdepth 1 -newer "$DLL" \( -name '*.vb' -o -name '*.vbproj' \))" ]; then
    dotnet build "$HERE/Mail/Mail.vbproj" -c Release -nologo -v q >/dev/null
    touch "$DLL"
fi
mkdir -p "$MAIL_DIR"
running=
if [ -f "$PIDFILE" ]; then
    pid="$(cat "$PIDFILE")"
    cmdline="$(tr '\0' ' ' < "/proc/$pid/cmdline" 2>/dev/null || true)"
    if [ "$cmdline" = "dotnet $DLL $MAIL_DIR $CERT $KEY " ] \
       && [ "$DLL" -ot "$PIDFILE" ] && [ "$CERT" -ot "$PIDFILE" ] && [ "$HERE/Mail/openssl.cnf" -ot "$PIDFILE" ]; then
        running=1
    elif [ "${cmdline#dotnet }" != "$cmdline" ] && [ "${cmdline#*/Mail.dll }" != "$cmdline" ]; then
        kill "$pid"
        while kill -0 "$pid" 2>/dev/null; do sleep 0.1; done
    fi
fi
if [ -z "$running" ]; then
    if (exec 3<>/dev/tcp/127.0.0.1/25) 2>/dev/null; then
        echo "hosts-setup: another program listens on 127.0.0.1:25" >&2
        exit 1
    fi
    OPENSSL_CONF="$HERE/Mail/openssl.cnf" setsid nohup dotnet "$DLL" "$MAIL_DIR" "$CERT" "$KEY" > "$MAIL_LOG" 2>&1 < /dev/null &
    echo $! > "$PIDFILE"
    for _ in $(seq 100); do
        (exec 3<>/dev/tcp/127.0.0.1/25) 2>/dev/null && break
        kill -0 "$(cat "$PIDFILE")" 2>/dev/null || { cat "$MAIL_LOG" >&2; exit 1; }
        sleep 0.2
    done
fi

# CUPS with the POS-80B queue, writing PDFs through cups-pdf. cups-pdf reads its settings for each job.
mkdir -p "$PDF_DIR"
sed -i -E -e "s|^#?Out[[:space:]].*|Out $PDF_DIR|" -e "s|^#?Label[[:space:]].*|Label 2|" /etc/cups/cups-pdf.conf
grep -q "^Out $PDF_DIR\$" /etc/cups/cups-pdf.conf || echo "Out $PDF_DIR" >> /etc/cups/cups-pdf.conf
grep -q "^Label 2\$" /etc/cups/cups-pdf.conf || echo "Label 2" >> /etc/cups/cups-pdf.conf
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
    mkdir -p /run/cups
    cupsd
    for _ in $(seq 50); do
        lpstat -r 2>/dev/null | grep -q "is running" && break
        sleep 0.2
    done
fi
if ! lpstat -p POS-80B >/dev/null 2>&1; then
    lpadmin -p POS-80B -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
fi

# File viewer: xdg-open stand-in, and the shim that lets Mono hand documents to it.
chmod +x "$HERE/bin/xdg-open"
SHIM="$HERE/ShellOpen/shellopen.so"
if [ ! -f "$SHIM" ] || [ "$HERE/ShellOpen/shellopen.c" -nt "$SHIM" ]; then
    gcc -shared -fPIC -O2 -o "$SHIM" "$HERE/ShellOpen/shellopen.c" -ldl
fi
echo "Mail for $MAIL_HOST:25 -> $MAIL_DIR/*.eml (server log $MAIL_LOG)"
echo "Printer POS-80B -> $PDF_DIR/*.pdf"
echo "Opened files -> $XDG_OPEN_LOG, when mono runs with PATH=$HERE/bin:\$PATH LD_PRELOAD=$SHIM (and XDG_OPEN_LOG if not the default)"
