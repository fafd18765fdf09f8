#!/usr/bin/env bash
# setup: installs from Debian's packages what the program needs and adds the PDF printer;
# test: setup, then builds and runs the tests; start: setup, then builds and starts the program.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all

setup() {
  if ! command -v mono >/dev/null || ! command -v cupsd >/dev/null || ! command -v Xvfb >/dev/null \
     || ! command -v pdftotext >/dev/null || [ ! -f /usr/lib/mono/4.5/Mono.Data.Sqlite.dll ]; then
    export DEBIAN_FRONTEND=noninteractive
    apt-get update -qq
    apt-get install -y -qq mono-complete libmono-sqlite4.0-cil libsqlite3-0 cups cups-pdf \
      xvfb poppler-utils xdg-utils >/dev/null
  fi
  lpstat -r 2>/dev/null | grep -q "is running" || cupsd
  for i in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
  lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
  lpadmin -d PDF
  if [ -z "${DISPLAY:-}" ]; then
    export DISPLAY=:99
    if ! pgrep -f "Xvfb :99" >/dev/null; then
      rm -f /tmp/.X99-lock /tmp/.X11-unix/X99
      Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
      for i in $(seq 50); do [ -e /tmp/.X11-unix/X99 ] && break; sleep 0.2; done
    fi
  fi
}

case "${1:-}" in
  test)  setup; LC_ALL=C.UTF-8 dotnet test tests ;;
  start) setup; dotnet build src -v q -nologo; cd src/bin/Debug/net48 && exec mono EtLogistica.exe ;;
  *)     echo "usage: $0 test|start"; exit 2 ;;
esac
