#!/usr/bin/env bash
# Installs the Debian packages that building, starting and testing Map Marker need, where missing.
set -e
packages="mono-runtime mono-devel libmono-system-windows-forms4.0-cil libmono-webbrowser4.0-cil xvfb xauth xchm fp-utils e2fsprogs"
missing=$(for p in $packages; do dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done)
if [ -n "$missing" ]; then
  apt-get update -q
  DEBIAN_FRONTEND=noninteractive apt-get install -y -q $missing
fi
