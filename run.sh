#!/usr/bin/env bash
# Builds the program and opens the screen named by the first argument (default FrmDatabaseImage).
set -e
cd "$(dirname "$0")"
dotnet build src/WBSenderPro.vbproj -nologo -v q >/dev/null
MONO_IOMAP=all exec mono src/bin/Debug/net48/WBSenderPro.exe "$@"
