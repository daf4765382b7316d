#!/bin/bash
# Starts H0302KG: the database stand-in (MariaDB with the schema and sample data), the slip printer stand-in,
# then the program. Build first with `dotnet build H0302KG.slnx`.
set -euo pipefail
cd "$(dirname "$0")"
bash stubs/db/start-db.sh H0302KG
bash stubs/printer/start-printer.sh
MONO_IOMAP=all exec mono src/bin/Debug/net48/H0302KG.exe
