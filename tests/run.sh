#!/usr/bin/env bash
# Builds the tests and runs them under Mono on a virtual display, with the PDF printer queue that
# the printing tests read (cups-pdf writes to ~/PDF).
set -eo pipefail
cd "$(dirname "$0")"
dotnet build MailBox.Tests.vbproj -nologo -v q
pgrep -x cupsd >/dev/null || cupsd
until lpstat -r | grep -qx "scheduler is running"; do sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
runner=$(find "$(dotnet nuget locals global-packages -l | sed 's/^[^/]*//')/xunit.runner.console/2.9.3" -path '*net48*' -name xunit.console.exe | head -n 1)
# Mono's X11 driver reports errors on windows already destroyed; those reports are left out.
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" bin/Debug/net48/MailBox.Tests.dll -parallel none -noshadow "$@" 2>&1 |
    awk '/^X11 Error encountered/ { skip = 1 } skip && /^$/ { skip = 0; next } !skip
         / Total: [0-9]+, Errors: / { gsub(/,/, ""); print $3 - $5 - $7 - $9 " passed, " $5 + $7 " failed" }'
