#!/usr/bin/env bash
# Start script (stand-in for the host program's install): builds MailBox, makes the git-ignored
# working folder run/ with the databases under the Windows names that TestForm uses (on Linux
# each is a file name in that folder), the notification templates, an email setup and the FedEx
# stand-in's shipment data beside each packages database, and the cups-pdf printer queue PDF,
# then starts MailBox.exe there on the current display. Mail goes to an SMTP server on
# 127.0.0.1:2525, for example
#   python3 -m smtpd -n -c DebuggingServer 127.0.0.1:2525
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$top/src/MailBox.vbproj" -nologo -v q
mkdir -p "$top/run" && cd "$top/run"

make_db() { [ -f "$1" ] || sqlite3 "$1" < "$2"; }
for folder in 'c:\raldevia' 'c:\Network\PN101\data'; do
    make_db "$folder\\RaldeVia.mdb" "$top/stubs/RaldeVia.sql"
    make_db "$folder\\RaldeVia_MailboxPackages.mdb" "$top/src/RaldeVia_MailboxPackages.sql"
    for template in "$top"/src/Templates/*; do cp "$template" "$folder\\$(basename "$template")"; done
    cp "$top/stubs/FedExShipments.txt" "$folder\\FedExShipments.txt"
    [ -f "$folder\\EmailSetup.txt" ] || printf '127.0.0.1\n2525\n\n' > "$folder\\EmailSetup.txt"
done
make_db 'c:\raldevia\Reports.mdb' "$top/stubs/Reports.sql"

pgrep -x cupsd >/dev/null || cupsd
until lpstat -r | grep -qx "scheduler is running"; do sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
exec mono "$top/src/bin/Debug/net48/MailBox.exe"
