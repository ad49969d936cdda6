#!/usr/bin/env bash
# Starts LanraTro on this machine: MariaDB and the SQL Server stand-in with the program's database
# (stubs/SqlServer/start.sh), a config.ini beside the program that points it at them, then
# LanraTro.exe under Mono, in a virtual screen (Xvfb) unless DISPLAY names one.
#
#   bash 002_LanraTro/run.sh            first user: SUPERVISOR, password supervisor (04_seed.sql)
#
# The program keeps its files in C:\SistemasObrinia\LanraTro\ (PathPRG): with MONO_IOMAP=all Mono
# takes the backslashes as separators, and run/lanratro/C: is the drive, so that folder is the
# one LanraTro.exe was built into. The licence server is the one the code names (KRN_MySQL), which
# this machine can't reach, so every licence check takes the program's own "no connection" path.
#
# VELNEVEX, the AFIP helper, is placed beside LanraTro.exe in PathPRG, where ProcessHelper starts it
# and where both read config.ini [FE]. AFIP's services are the stand-in stubs/Afip on
# 127.0.0.1:8089 (started here unless one answers there; its data in run/afip). The company's AFIP
# certificate is run/afip/LanraTro.{key,crt,pfx}, made once with openssl for the database's CUIT
# (serialNumber "CUIT n"), and config.ini [FE] names it (PATHCRT, PATHKEY, PATHPFX) unless it
# already names one; EMITE=S and PUNTOVENTA=1 turn electronic invoicing on.
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
root="$(cd "$here/.." && pwd)"
bin="$here/src/bin/Debug/net48"
run="$root/run/lanratro"
velnevex="$root/001_VELNEVEX/src/bin/Debug/net48"
afip_exe="$root/stubs/Afip/bin/Debug/net48/Afip.exe"
afip="$root/run/afip"
afip_port=8089

[ -f "$bin/LanraTro.exe" ] && [ -f "$velnevex/VELNEVEX.exe" ] && [ -f "$afip_exe" ] || dotnet build "$root/LanraTro.slnx" -nologo -v q -clp:NoSummary
bash "$root/stubs/SqlServer/start.sh"

# C:\OpenSSL-Win32\bin is the folder ParametrizacionAFIP's "Generar PFX" runs openssl in (Debian's, from PATH).
mkdir -p "$run/C:/SistemasObrinia" "$run/C:/OpenSSL-Win32/bin" "$root/run/bkp"
ln -sfn "$bin" "$run/C:/SistemasObrinia/LanraTro"
# The seed's P_RPT, P_IMG and P_HLP folders in PathPRG (a report's PDF is written to P_RPT).
mkdir -p "$bin/Reportes" "$bin/Imagenes" "$bin/Ayuda"
if [ ! -f "$bin/config.ini" ]; then
    cat > "$bin/config.ini" <<EOF
[CONFIG]
IP SERVER=127.0.0.1
INSTANCIA=SQLEXPRESS
PIDC=527A3B02
PIDS=03A2
BKP=$root/run/bkp/
[FE]
SISDB=LanraTro
EOF
fi
# Sets [section] key=value in config.ini unless the key is there already.
ini_default() {
    grep -q "^$2=" <(sed -n "/^\[$1\]/,/^\[/p" "$bin/config.ini") && return
    if grep -q "^\[$1\]" "$bin/config.ini"; then
        sed -i "/^\[$1\]/a $2=$3" "$bin/config.ini"
    else
        printf '[%s]\n%s=%s\n' "$1" "$2" "$3" >>"$bin/config.ini"
    fi
}

# VELNEVEX beside LanraTro.exe; the libraries both use stay LanraTro's.
cp -f "$velnevex"/VELNEVEX.* "$bin/"
for f in "$velnevex"/*.dll; do [ -e "$bin/${f##*/}" ] || cp "$f" "$bin/"; done

# The AFIP stand-in and the company's certificate (its PFX password is VELNEVEX's, ClavePFX).
mkdir -p "$afip"
if [ ! -f "$afip/LanraTro.pfx" ]; then
    vars="$here/src/USR_VariablesGlobalesProyecto.vb"
    cuit="$(mariadb -N -u "$(sed -n 's/.*Public UserSQL As String = "\(.*\)".*/\1/p' "$vars")" \
        -p"$(sed -n 's/.*Public PasswordSQL As String = "\(.*\)".*/\1/p' "$vars")" LanraTro \
        -e "SELECT REPLACE(VALOR, '-', '') FROM \`PARAMETROS SISTEMA\` WHERE CODIGO = 'CUIT'")"
    clave="$(sed -n 's/.*ClavePFX = "\(.*\)".*/\1/p' "$root/001_VELNEVEX/src/KRN_FacturacionElectronica.vb" | head -1)"
    openssl req -x509 -newkey rsa:2048 -nodes -keyout "$afip/LanraTro.key" -out "$afip/LanraTro.crt" -days 730 \
        -subj "/CN=LanraTro/serialNumber=CUIT $cuit" 2>/dev/null
    openssl pkcs12 -export -in "$afip/LanraTro.crt" -inkey "$afip/LanraTro.key" -out "$afip/LanraTro.pfx" -passout "pass:$clave"
fi
ini_default FE PATHCRT "$afip/LanraTro.crt"
ini_default FE PATHKEY "$afip/LanraTro.key"
ini_default FE PATHPFX "$afip/LanraTro.pfx"
ini_default FE PUNTOVENTA 1
ini_default FE EMITE S
afip_answers() { (exec 3<>"/dev/tcp/127.0.0.1/$afip_port") 2>/dev/null; }
if ! afip_answers; then
    (cd "$afip" && nohup mono "$afip_exe" "$afip_port" </dev/null >>afip.log 2>&1 &)
    for _ in $(seq 50); do afip_answers && break; sleep 0.2; done
fi

cd "$run"
export MONO_IOMAP=all LANG=es_AR.UTF-8
# Under a window manager (openbox), as on a desktop: it activates the program's windows.
start='openbox >/dev/null 2>&1 & sleep 1; exec mono "$0"'
if [ -n "${DISPLAY:-}" ]; then
    exec sh -c "$start" "$bin/LanraTro.exe"
fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" sh -c "$start" "$bin/LanraTro.exe"
