#!/usr/bin/env bash
# Builds and starts VortexSizer under Mono, with the stand-ins its jobs need: the SMTP server for
# the quote e-mail (aiosmtpd on 127.0.0.1:25), the CUPS PDF queue as the default printer, and the
# help viewer. Under Xvfb where there is no display. Arguments go to the program (a .vta to open).
set -e
args=()
for a in "$@"; do args+=("$(realpath "$a")"); done
cd "$(dirname "$0")"
dotnet build src/VortexSizer.vbproj -v q -nologo >/dev/null
if ! (exec 3<>/dev/tcp/127.0.0.1/25) 2>/dev/null; then
    /usr/bin/python3 -m aiosmtpd -n -l 127.0.0.1:25 -c aiosmtpd.handlers.Debugging stdout &
    trap "kill $!" EXIT
fi
pgrep -x cupsd >/dev/null || cupsd
until lpstat -r 2>/dev/null | grep -q "is running"; do sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpstat -d 2>/dev/null | grep -q PDF || lpadmin -d PDF
export MONO_IOMAP=all MONO_HELP_VIEWER="$PWD/stubs/help-viewer" FONTCONFIG_FILE="$PWD/fonts.conf"
if [ -n "$DISPLAY" ]; then
    mono src/bin/Debug/net48/VortexSizer.exe "${args[@]}"
else
    xvfb-run -a mono src/bin/Debug/net48/VortexSizer.exe "${args[@]}"
fi
