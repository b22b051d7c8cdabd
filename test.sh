#!/usr/bin/env bash
# Installs what is missing, builds MSRSS and the stand-ins of MS and RSS, and runs the tests.
set -euo pipefail
cd "$(dirname "$0")"
if ! command -v mkbundle >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v xauth >/dev/null; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth
fi
dotnet build stubs/Stub.vbproj
# Under Mono a managed program runs as mono-sgen; a bundle carries the name MSRSS looks for.
for exe in MarketSpeed/MarketSpeed.exe MarketSpeed/RSS/RSS.exe; do
  mkdir -p "stubs/$(dirname "$exe")"
  mkbundle --simple --deps -o "stubs/$exe" stubs/bin/Debug/net48/Stub.exe \
    --machine-config /etc/mono/4.5/machine.config --config /etc/mono/config
done
MONO_IOMAP=all xvfb-run -a dotnet test tests
