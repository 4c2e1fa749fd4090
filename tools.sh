# Sourced by test.sh and start.sh: installs what a new machine lacks, and starts and stops the
# services the program calls.
need=""
for p in mono-complete libmono-sqlite4.0-cil xvfb xauth python3-pyftpdlib cups-daemon cups-client ghostscript xdg-utils; do
  dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
if [ -n "$need" ]; then
  apt-get update -q && DEBIAN_FRONTEND=noninteractive apt-get install -y -q $need
fi

# Mono prints (and previews) only through a CUPS printer: "Obratec" is a raw queue to /dev/null.
# The tests read printed pages as PostScript files through ghostscript.
pgrep -x cupsd >/dev/null || cupsd
for _ in 1 2 3 4 5 6 7 8 9 10; do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpstat -p Obratec >/dev/null 2>&1 || { lpadmin -p Obratec -E -v file:///dev/null && lpadmin -d Obratec; }

# Mono's save dialog (Export to PDF, Upload Report) opens in the user's Desktop folder and refuses
# to save while that folder is missing.
mkdir -p "$HOME/Desktop"

nuget_packages() {
  dotnet nuget locals global-packages -l | sed 's/^global-packages: *//'
}

# The services the program calls, on 127.0.0.1: stubs/LabServer (the SMS gateway and the report
# portal, built here first) and Debian's pyftpdlib FTP server, each on a free port, with their logs
# and the FTP folder (exported as OBRATEC_FTP_DIR) in a new temporary folder.
# `start_services DIR` writes DIR/services.config with their addresses: the appSettings of the
# program's App.config read that file over their own values.
start_services() {
  dotnet build stubs/LabServer/LabServer.vbproj -c Release -nologo -v q
  services_dir=$(mktemp -d /tmp/obratec-services.XXXXXX)
  services_config="$(cd "$1" && pwd)/services.config"
  export OBRATEC_FTP_DIR="$services_dir/ftp"
  mkdir "$OBRATEC_FTP_DIR"
  local ports http_port ftp_port
  ports=$(/usr/bin/python3 -c 'import socket
s = [socket.socket() for _ in range(2)]
for x in s: x.bind(("127.0.0.1", 0))
print(*[x.getsockname()[1] for x in s])')
  read -r http_port ftp_port <<<"$ports"
  mono stubs/LabServer/bin/Release/net48/LabServer.exe "$http_port" "$OBRATEC_FTP_DIR" \
    >"$services_dir/labserver.log" 2>&1 &
  echo $! >"$services_dir/labserver.pid"
  # The user and password are those of src/App.config.
  /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p "$ftp_port" -d "$OBRATEC_FTP_DIR" -w -u lab -P lab \
    >"$services_dir/ftp.log" 2>&1 &
  echo $! >"$services_dir/ftp.pid"
  wait_port "$http_port" labserver
  wait_port "$ftp_port" ftp
  cat >"$services_config" <<EOF
<?xml version="1.0" encoding="utf-8"?>
<!-- Written by tools.sh start_services: the services of this run. -->
<appSettings>
  <add key="smsUrl" value="http://127.0.0.1:$http_port/sms" />
  <add key="portalUrl" value="http://127.0.0.1:$http_port/portal" />
  <add key="resultUrl" value="http://127.0.0.1:$http_port/reports" />
  <add key="ftpHost" value="127.0.0.1" />
  <add key="ftpPort" value="$ftp_port" />
</appSettings>
EOF
}

# Waits (20 s at most) until service $2 listens on port $1; shows its log when it doesn't.
wait_port() {
  for _ in $(seq 100); do
    if (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; then return 0; fi
    kill -0 "$(cat "$services_dir/$2.pid")" 2>/dev/null || break
    sleep 0.2
  done
  echo "$2 did not start:" >&2
  cat "$services_dir/$2.log" >&2
  return 1
}

stop_services() {
  [ -n "${services_dir:-}" ] || return 0
  local name pid
  for name in labserver ftp; do
    [ -f "$services_dir/$name.pid" ] || continue
    pid=$(cat "$services_dir/$name.pid")
    kill "$pid" 2>/dev/null || true
    wait "$pid" 2>/dev/null || true
  done
  rm -f "$services_config"
  rm -rf "$services_dir"
  services_dir=""
}
