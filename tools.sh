# Sourced by test.sh and start.sh: installs what a new machine lacks, and starts and stops the
# services the program calls.
need=""
for p in mono-complete libmono-sqlite4.0-cil xvfb xauth python3-pyftpdlib cups-daemon cups-client ghostscript; do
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

nuget_packages() {
  dotnet nuget locals global-packages -l | sed 's/^global-packages: *//'
}

start_services() {
  :
}

stop_services() {
  :
}
