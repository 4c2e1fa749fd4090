# Sourced by test.sh and start.sh: installs what a new machine lacks, and starts and stops the
# services the program calls.
need=""
for p in mono-complete libmono-sqlite4.0-cil xvfb xauth python3-pyftpdlib; do
  dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
if [ -n "$need" ]; then
  apt-get update -q && DEBIAN_FRONTEND=noninteractive apt-get install -y -q $need
fi

nuget_packages() {
  dotnet nuget locals global-packages -l | sed 's/^global-packages: *//'
}

start_services() {
  :
}

stop_services() {
  :
}
