#!/usr/bin/env bash
# Starts the program with what it needs from stubs/: the SQL Server stand-in on 127.0.0.1:1433 (database
# $ERP_DB, made from src/db on first run) and the FTP server on 127.0.0.1:2121 serving /tmp/erp-ftp.
set -euo pipefail
root="$(cd "$(dirname "$0")" && pwd)"
dotnet build -nologo -v q "$root/stubs/SqlServer/SqlServer.vbproj" >/dev/null
dotnet build -nologo -v q "$root/src/App.vbproj" >/dev/null
db="${ERP_DB:-$HOME/.erp/erp.db}"
mkdir -p "$(dirname "$db")" /tmp/erp-ftp/exe /tmp/erp-ftp/picture
dotnet "$root/stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll" --port 1433 --db "$db" \
  --schema "$root/src/db/schema.sql" --seed "$root/src/db/seed.sql" & sql=$!
/usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -d /tmp/erp-ftp -u erp -P erp -w >/dev/null 2>&1 & ftp=$!
trap 'kill $sql $ftp 2>/dev/null' EXIT
for _ in $(seq 100); do (echo >/dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
cd "$root/src/bin/Debug/net48"
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then mono App.exe; else xvfb-run -a -s "-screen 0 1400x900x24" mono App.exe; fi
