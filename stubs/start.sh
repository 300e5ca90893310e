#!/usr/bin/env bash
# Starts the stand-ins the program and its tests need here, in the background, as root:
#   the cable: a socat pty pair, the program's end at /dev/ttyUSB9, and bin/modemlines.so
#     (its modem-control lines; run the program with LD_PRELOAD=stubs/bin/modemlines.so);
#   the panel and the relay: panel/panel.exe on the pty's other end and on 127.0.0.1:31200;
#   the FTP server: pyftpdlib on 127.0.0.1:21 with the account and folder of FTP_URI.
# Host names of FTP_URI and online_server point at 127.0.0.1 (/etc/hosts). Idempotent: what
# runs already is left alone (stop.sh, then start.sh, gives a fresh panel and FTP folder).
# Usage: stubs/start.sh [settings file, 8193 bytes; default tests/data/panel.p_c]. Logs: stubs/run/.
set -u
settings=$(realpath -m "${1:-$(dirname "$0")/../tests/data/panel.p_c}")
cd "$(dirname "$0")" || exit 1
[ -f "$settings" ] || { echo "start.sh: settings file $settings is missing" >&2; exit 1; }
run=$PWD/run
mkdir -p "$run" bin

# the program's own constants
val() { sed -n "s/.*$1[^=]*= *\"\([^\"]*\)\".*/\1/p" "../src/$2" | head -n 1; }
ftp_uri=$(val 'Const FTP_URI ' Form_main.FtpGprs.vb)
ftp_user=$(val 'Const FTP_USERNAME ' Form_main.vb)
ftp_pass=$(val 'Const FTP_PASSWORD ' Form_main.vb)
relay_host=$(val 'Dim online_server ' Form_main.Fields.vb)
ftp_path=${ftp_uri#ftp://}
ftp_host=${ftp_path%%/*}
ftp_dir=${ftp_path#*/}

alive() { [ -f "$run/$1.pid" ] && kill -0 "$(cat "$run/$1.pid")" 2>/dev/null; }
launch() {
  local name=$1; shift
  nohup "$@" >"$run/$name.log" 2>&1 </dev/null &
  echo $! >"$run/$name.pid"
  echo "started $name (pid $!): $*"
}
answers() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

for h in "$ftp_host" "$relay_host"; do
  if ! awk -v h="$h" '$1 == "127.0.0.1" { for (i = 2; i <= NF; i++) if ($i == h) f = 1 } END { exit !f }' /etc/hosts; then
    echo "127.0.0.1 $h" >>/etc/hosts
    echo "added to /etc/hosts: 127.0.0.1 $h"
  fi
done

if [ ! bin/modemlines.so -nt modemlines.c ]; then
  gcc -shared -fPIC -o bin/modemlines.so modemlines.c -ldl || exit 1
  echo "built bin/modemlines.so"
fi

if alive ftp; then
  echo "ftp already runs (pid $(cat "$run/ftp.pid"))"
else
  py=
  for p in $(type -ap python3); do "$p" -c 'import pyftpdlib' 2>/dev/null && { py=$p; break; }; done
  [ -n "$py" ] || { echo "start.sh: no python3 with pyftpdlib (python3-pyftpdlib)" >&2; exit 1; }
  rm -rf "$run/ftp"
  mkdir -p "$run/ftp/$ftp_dir"
  launch ftp "$py" -m pyftpdlib -i 127.0.0.1 -p 21 -w -d "$run/ftp" -u "$ftp_user" -P "$ftp_pass"
fi

if alive socat && [ -e /dev/ttyUSB9 ] && [ -e "$run/panel_tty" ]; then
  echo "socat already runs (pid $(cat "$run/socat.pid"))"
else
  alive socat && kill "$(cat "$run/socat.pid")"
  alive panel && kill "$(cat "$run/panel.pid")"  # its pty goes with socat
  launch socat socat pty,raw,echo=0,link=/dev/ttyUSB9 "pty,raw,echo=0,link=$run/panel_tty"
  for _ in $(seq 50); do [ -e /dev/ttyUSB9 ] && [ -e "$run/panel_tty" ] && break; sleep 0.1; done
fi

if alive panel; then
  echo "panel already runs (pid $(cat "$run/panel.pid"))"
else
  dotnet build panel/panel.vbproj -nologo -v q >"$run/build.log" 2>&1 || { cat "$run/build.log"; exit 1; }
  launch panel mono panel/bin/Debug/net48/panel.exe "$run/panel_tty" "$settings"
fi

for _ in $(seq 300); do
  answers 31200 && answers 21 && [ -e /dev/ttyUSB9 ] && { echo "ready: /dev/ttyUSB9, 127.0.0.1:31200 ($relay_host), 127.0.0.1:21 ($ftp_uri)"; exit 0; }
  sleep 0.1
done
echo "start.sh: the stand-ins did not come up; see $run/*.log" >&2
exit 1
