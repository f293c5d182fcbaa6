#!/bin/bash
# Starts the stand-ins for SugarRemote's hosts on this machine (127.0.0.1 only):
#   MariaDB (stands in for the SugarCRM database; schema + sample data reloaded on every start),
#   stubs/Server (stands in for the SugarCRM server's REST/SOAP/zips addresses),
#   the same program in "phone" mode (stands in for the desk phone),
#   stubs/Tool copied under the outside programs' names (stands in for AnyDesk, PuTTY, ...),
#   and a Settings.ini pointing SugarRemote at all of them.
# Usage: stubs/start.sh          start (or restart what is down) and reload the sample data
#        stubs/start.sh stop     stop what it started
# Environment: SR_BIN (folder holding SugarRemote.exe, default <repo>/bin), SR_DATA (generated files,
#              default stubs/data), SR_DB_PORT (3307), SR_WEB_PORT (8085), SR_PHONE_PORT (8086).
set -e
S=$(cd "$(dirname "$0")" && pwd)
R=$(dirname "$S")
D=${SR_DATA:-$S/data}
BIN=${SR_BIN:-$R/bin}
DBPORT=${SR_DB_PORT:-3307}
WEBPORT=${SR_WEB_PORT:-8085}
PHONEPORT=${SR_PHONE_PORT:-8086}
SOCK=$D/mysql.sock
CFG=$HOME/.config/SugarRemote
mkdir -p "$D/logs" "$CFG"

stop_pid() { # pid file
  [ -f "$1" ] || return 0
  local p; p=$(cat "$1")
  if kill "$p" 2>/dev/null; then
    for i in $(seq 50); do kill -0 "$p" 2>/dev/null || break; sleep 0.2; done
  fi
  rm -f "$1"
}

if [ "$1" = "stop" ]; then
  stop_pid "$D/phone.pid"; stop_pid "$D/server.pid"; stop_pid "$D/mariadb.pid"
  echo "stand-ins stopped"
  exit 0
fi

# Build the stand-in programs when missing or older than their source.
build() { # project folder, output folder, main file
  if [ ! -f "$D/bin/$2/$3" ] || [ -n "$(find "$S/$1" -maxdepth 1 -newer "$D/bin/$2/$3" -name '*.vb*')" ]; then
    dotnet build "$S/$1" -nologo -v q -clp:NoSummary -o "$D/bin/$2" >"$D/logs/build-$1.log" 2>&1 \
      || { cat "$D/logs/build-$1.log"; exit 1; }
  fi
}
build Server Server Server.dll
build Tool Tool Tool.exe

# MariaDB in its own data folder, on 127.0.0.1:$DBPORT and $SOCK.
if [ ! -d "$D/mysql/mysql" ]; then
  mariadb-install-db --no-defaults --datadir="$D/mysql" --user=root --auth-root-authentication-method=socket \
    --skip-test-db >"$D/logs/mariadb-install.log" 2>&1
fi
if ! mariadb-admin --no-defaults --socket="$SOCK" -uroot ping >/dev/null 2>&1; then
  setsid mariadbd --no-defaults --datadir="$D/mysql" --socket="$SOCK" --port="$DBPORT" --bind-address=127.0.0.1 \
    --user=root --pid-file="$D/mariadb.pid" --log-error="$D/logs/mariadb.log" --skip-log-bin </dev/null >/dev/null 2>&1 &
  for i in $(seq 150); do mariadb-admin --no-defaults --socket="$SOCK" -uroot ping >/dev/null 2>&1 && break; sleep 0.2; done
fi
SQL() { mariadb --no-defaults --socket="$SOCK" -uroot "$@"; }
SQL -e "DROP DATABASE IF EXISTS sugarcrm; DROP DATABASE IF EXISTS evbevio;
  CREATE USER IF NOT EXISTS 'sugar'@'127.0.0.1' IDENTIFIED BY 'sugar'; GRANT ALL ON *.* TO 'sugar'@'127.0.0.1';"
SQL <"$S/db/schema.sql"
SQL <"$S/db/sample.sql"
SQL -e "UPDATE sugarcrm.gr_addon_versions SET file_to_download = 'http://127.0.0.1:$WEBPORT/zips/SugarRemote/SugarRemote_Install.exe';"

# Installer files served under /zips/ and outside programs: copies of the tool stand-in.
for f in SugarRemote/SugarRemote_Install.exe MikrotikMe/MikrotikMe.Install.exe Tools/GR-ESXi/GR-ESXi-Install.exe; do
  mkdir -p "$(dirname "$D/zips/$f")"; cp "$D/bin/Tool/Tool.exe" "$D/zips/$f"
done
T=$D/tools
mkdir -p "$T" "$BIN"
for f in AnyDesk TeamViewer FileZilla VpxClient vncviewer chrome firefox iexplore browser SoftPhone RustDesk; do
  cp "$D/bin/Tool/Tool.exe" "$T/$f.exe"; chmod +x "$T/$f.exe"
done
for f in putty.exe Winbox.exe winbox.exe; do cp "$D/bin/Tool/Tool.exe" "$BIN/$f"; chmod +x "$BIN/$f"; done
# Paths the code looks up under HKLM\...\App Paths (Mono keeps HKLM in /etc/mono/registry, keys in lower case).
for k in rustdesk:RustDesk firefox.exe:firefox; do
  K="/etc/mono/registry/LocalMachine/software/microsoft/windows/currentversion/app paths/${k%%:*}"
  mkdir -p "$K"; printf '<values>\n<value name=""\ntype="string">%s</value>\n</values>\n' "$T/${k##*:}.exe" >"$K/values.xml"
done

# The REST server and the desk phone.
answers() { [ "$(curl -s -m 2 "$1" 2>/dev/null)" = "$2" ]; }
if ! answers "http://127.0.0.1:$WEBPORT/sugarcrm/rest/check.php" 2; then
  stop_pid "$D/server.pid"
  setsid dotnet "$D/bin/Server/Server.dll" "$WEBPORT" \
    "Server=127.0.0.1;Port=$DBPORT;User ID=sugar;Password=sugar;Database=sugarcrm;TreatTinyAsBoolean=false;ConvertZeroDateTime=true" \
    "$D/zips" "$D/logs/server.log" </dev/null >>"$D/logs/server.out" 2>&1 &
  echo $! >"$D/server.pid"
fi
if ! answers "http://127.0.0.1:$PHONEPORT/" OK; then
  stop_pid "$D/phone.pid"
  setsid dotnet "$D/bin/Server/Server.dll" phone "$PHONEPORT" "$D/logs/phone.log" </dev/null >>"$D/logs/phone.out" 2>&1 &
  echo $! >"$D/phone.pid"
fi
for i in $(seq 100); do answers "http://127.0.0.1:$WEBPORT/sugarcrm/rest/check.php" 2 && break; sleep 0.2; done
answers "http://127.0.0.1:$WEBPORT/sugarcrm/rest/check.php" 2 || { echo "REST stand-in did not start"; cat "$D/logs/server.out"; exit 1; }

# Settings.ini where modINI reads it (Mono's ApplicationData is ~/.config), when there is none yet. gsSugarPassword is the sample
# user's password (demo123) as modProgram.EncryptString stores it, read when started with UserName= UserID=.
[ -f "$CFG/Settings.ini" ] || cat >"$CFG/Settings.ini" <<EOF
[Settings]
gbUsingMySQL=True
gsUserName=demo
gsSugarPassword=F3fQwqqHaxeJdALIXMPRzg==
gsWebService=127.0.0.1:$WEBPORT
gsWebServicePath=http://127.0.0.1:$WEBPORT/sugarcrm/rest/
gsSugarURL=http://127.0.0.1:$WEBPORT/sugarcrm/soap.php
gsSecondaryWebService=127.0.0.1:$WEBPORT
gsSecondarySugarURL=http://127.0.0.1:$WEBPORT/sugarcrm/soap.php
gbWebServiceOverWriteSecurity=True
gbWebServiceSecure=False
gbCertificateAcceptAny=False
gsPhoneIP=127.0.0.1:$PHONEPORT
gsPhoneUserName=admin
gsPhonePassword=
gsPhonePrefix=9
gbUseFortinetPhone=True
gsSoftPhonePath=$T/SoftPhone.exe
gsSoftPhoneProcessName=SoftPhone
gsAnyDeskPath=$T/AnyDesk.exe
TeamViewer=$T/TeamViewer.exe
Ammyy=$T/FileZilla.exe
gsvSpherePath=$T/VpxClient.exe
UltraVNC=$T/vncviewer.exe
gsPathOfGoogleChrome=$T/chrome.exe
gsPathOfInternetExplorer=$T/iexplore.exe
gsPathOfMozillaFirefox=$T/firefox.exe
gsPathOfOtherBrowser=$T/browser.exe
gsPathOfSelectedBrowser=$T/firefox.exe
gsSelectedBrowser=Firefox
gbMozillaFirefox=True
gbInternetExplorer=False
gbOpenMyTasksAtStartup=False
EOF
echo "stand-ins up: MariaDB 127.0.0.1:$DBPORT (socket $SOCK), REST http://127.0.0.1:$WEBPORT, phone http://127.0.0.1:$PHONEPORT"
echo "settings $CFG/Settings.ini, logs $D/logs, tools log $CFG/tools.log"
