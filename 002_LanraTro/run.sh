#!/usr/bin/env bash
# Starts LanraTro on this machine: MariaDB and the SQL Server stand-in with the program's database
# (stubs/SqlServer/start.sh), a config.ini beside the program that points it at them, then
# LanraTro.exe under Mono, in a virtual screen (Xvfb) unless DISPLAY names one.
#
#   bash 002_LanraTro/run.sh            first user: SUPERVISOR, password supervisor (04_seed.sql)
#
# The program keeps its files in C:\SistemasObrinia\LanraTro\ (PathPRG): with MONO_IOMAP=all Mono
# takes the backslashes as separators, and run/lanratro/C: is the drive, so that folder is the
# one LanraTro.exe was built into. The licence server (KRN_MySQL, LICENCIAS) is a local port where
# nothing listens, so every licence check takes the program's own "no connection" path.
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
root="$(cd "$here/.." && pwd)"
bin="$here/src/bin/Debug/net48"
run="$root/run/lanratro"
licence_port=3309

[ -f "$bin/LanraTro.exe" ] || dotnet build "$root/LanraTro.slnx" -nologo -v q -clp:NoSummary
bash "$root/stubs/SqlServer/start.sh"

mkdir -p "$run/C:/SistemasObrinia" "$root/run/bkp"
ln -sfn "$bin" "$run/C:/SistemasObrinia/LanraTro"
if [ ! -f "$bin/config.ini" ]; then
    cat > "$bin/config.ini" <<EOF
[CONFIG]
IP SERVER=127.0.0.1
INSTANCIA=SQLEXPRESS
PIDC=527A3B02
PIDS=03A2
BKP=$root/run/bkp/
IP MYSQL=127.0.0.1
PORT MYSQL=$licence_port
[FE]
SISDB=LanraTro
EOF
fi
if (exec 3<>"/dev/tcp/127.0.0.1/$licence_port") 2>/dev/null; then
    echo "run.sh: port $licence_port answers; the licence server must not" >&2; exit 1
fi

cd "$run"
export MONO_IOMAP=all LANG=es_AR.UTF-8
if [ -n "${DISPLAY:-}" ]; then
    exec mono "$bin/LanraTro.exe"
fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" mono "$bin/LanraTro.exe"
