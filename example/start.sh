#!/usr/bin/env bash
# Starts the outpatient station: MariaDB with the schema of src/db and one login user, the
# build, then the launcher for that user on the display (or under Xvfb when there is none).
set -e
cd "$(dirname "$0")/.."
user="${1:-nurse01}"
bash src/db/up.sh
mysql -uroot cs2002 -e "INSERT IGNORE INTO users (user_id, user_name, user_aselect) VALUES ('nurse01', '김간호', '1')"
dotnet build example/example.vbproj -nologo -v q -clp:ErrorsOnly
export MONO_IOMAP=all
cd example/bin/Debug/net48
if [ -n "$DISPLAY" ]; then
  exec mono fentaDexStart.exe "$user"
else
  exec xvfb-run -a -s "-screen 0 1600x1000x24" mono fentaDexStart.exe "$user"
fi
