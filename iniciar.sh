#!/usr/bin/env bash
# Starts the SQL Server stand-in (if it is not already listening) and the program, under the pt-BR
# culture, on this machine's display (or a virtual one when there is none).
set -euo pipefail
cd "$(dirname "$0")"
export LANG=pt_BR.UTF-8 MONO_IOMAP=all
dotnet build stubs/SqlServerStandIn -v q -nologo
dotnet build src/ManagerDemo.vbproj -v q -nologo
if ! (echo > /dev/tcp/127.0.0.1/1433) 2>/dev/null; then
  dotnet stubs/SqlServerStandIn/bin/Debug/net10.0/SqlServerStandIn.dll &
  trap 'kill $! 2>/dev/null' EXIT
  for _ in $(seq 50); do (echo > /dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
fi
if [ -n "${DISPLAY:-}" ]; then mono src/bin/Debug/net48/ManagerDemo.exe; else xvfb-run -a mono src/bin/Debug/net48/ManagerDemo.exe; fi
