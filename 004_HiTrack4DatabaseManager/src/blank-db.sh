#!/usr/bin/env bash
# Makes Utilities/HT4_Blank_DB.zip beside the Database Manager, the blank databases its silent install (/c)
# restores: the toolkit's own backup of the databases on the server, so run it right after
# stubs/SqlServer/start.sh has created them from Database/. Env: TDS_PORT (1433), SQL_LOGIN / SQL_PASSWORD (sa / HiTrack4).
set -eu
BIN="$(cd "$(dirname "$0")" && pwd)/bin/Debug"
mkdir -p "$BIN/Utilities" "$BIN/Temp" "$BIN/Data"
rm -f "$BIN"/Utilities/HT4Backup_*.zip
cd "$BIN"
MONO_IOMAP=all csharp -r:HiTrack_4_Database_Toolkit.dll -r:HiTrack4BusinessLayer.dll -r:System.Data -e "
var dc = new HiTrack_4_Database_Toolkit.DatabaseConnection(\"Server=127.0.0.1,${TDS_PORT:-1433};User ID=${SQL_LOGIN:-sa};Password=${SQL_PASSWORD:-HiTrack4};Persist Security Info=True\");
var backup = new HiTrack_4_Database_Toolkit.DatabaseBackupAndRestore(ref dc, \"$BIN/Data\", \"$BIN/Temp\");
if (!backup.Backup(\"$BIN/Utilities\", string.Empty)) { System.Console.Error.WriteLine(backup.Messages); System.Environment.Exit(1); }"
mv "$BIN"/Utilities/HT4Backup_*.zip "$BIN/Utilities/HT4_Blank_DB.zip"
echo "$BIN/Utilities/HT4_Blank_DB.zip"
