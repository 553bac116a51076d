#!/bin/bash
# Starts the program: MariaDB if it isn't running, database "permisos" with db/cargar.sh only when
# it does not exist yet (an existing one keeps its rows), the build, then modPermisos.exe under
# Mono, in a virtual display when there is no DISPLAY. Run as root, from anywhere.
set -e
cd "$(dirname "$0")"
mariadb-admin ping > /dev/null 2>&1 || service mariadb start
mariadb -e "USE permisos" 2> /dev/null || db/cargar.sh
dotnet build modPermisos.sln -nologo -v q
export LANG=es_AR.UTF-8 MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then exec mono src/bin/Debug/net48/modPermisos.exe; fi
exec xvfb-run -a mono src/bin/Debug/net48/modPermisos.exe
