#!/usr/bin/env bash
# Installs what the build and the tests need (Debian packages, NuGet restore), builds every project
# of Seite-1.slnx and runs all tests under Mono and Xvfb. Usage: bash build.sh
set -euo pipefail
cd "$(dirname "$0")"
PKGS="mono-complete libgdiplus xvfb xauth openssh-server hunspell-de-de-frami hyphen-de mythes-de fonts-dejavu-core fonts-crosextra-carlito fonts-crosextra-caladea fonts-courier-prime fonts-wine cups printer-driver-cups-pdf poppler-utils xdotool"
missing=$(for p in $PKGS; do dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done)
if [ -n "$missing" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
fi
# fonts-wine's Tahoma lies in a folder fontconfig does not search: made known to it.
if ! fc-list | grep -q tahoma.ttf; then
  mkdir -p /usr/local/share/fonts
  ln -sf /usr/share/wine/fonts/tahoma.ttf /usr/share/wine/fonts/tahomabd.ttf /usr/local/share/fonts/
  fc-cache -f >/dev/null
fi
# The file printer the print jobs print to: a CUPS-PDF queue FilePrinter (PDFs in ~/PDF), made the default.
pgrep -x cupsd >/dev/null || cupsd
lpstat -p FilePrinter >/dev/null 2>&1 || lpadmin -p FilePrinter -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d FilePrinter
dotnet build Seite-1.slnx
log=$(mktemp)
status=0
xvfb-run -a dotnet test Seite-1.slnx --no-build 2>&1 | tee "$log" || status=$?
# One closing line over all test projects.
awk '/(Passed|Failed)! +-/ { for (i = 1; i <= NF; i++) { if ($i == "Failed:") f += $(i+1); if ($i == "Passed:") p += $(i+1) } }
     END { printf "%d passed, %d failed\n", p, f }' "$log"
exit $status
