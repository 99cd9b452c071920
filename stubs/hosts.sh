#!/usr/bin/env bash
# Starts the loopback stand-ins of the web hosts (stubs/Hosts: cloud API, payroll API, licence
# server, SMTP sink) in the background and waits until each one answers; "detener" ends them;
# "certificado" only makes the sink's certificate (below) and prints its .pfx path, for tests that
# start the sink themselves.
#   stubs/hosts.sh [iniciar|detener|certificado]
# HOSTS_DIR (default /tmp/talvivan-hosts) keeps their pids, logs, the mailbox (buzon/*.eml) and the
# sink's certificate; NUBE_SEMILLA and NOMINA_SEMILLA choose other seed files.
# The programs send mail with SSL and check the server's certificate, so on first start the sink's
# certificate (made here with openssl: CN and only name 127.0.0.1, not a CA) is added to the current
# user's Mono trust store with cert-sync --user.
set -euo pipefail
STUBS="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
RUN="${HOSTS_DIR:-/tmp/talvivan-hosts}"
EXE="$STUBS/Hosts/bin/Debug/net48/Hosts.exe"
NUBE_SEMILLA="${NUBE_SEMILLA:-$STUBS/Nube/semilla.json}"
NOMINA_SEMILLA="${NOMINA_SEMILLA:-$STUBS/Nomina/semilla.json}"
mkdir -p "$RUN/buzon"

vivo() { [ -f "$RUN/$1.pid" ] && kill -0 "$(cat "$RUN/$1.pid")" 2>/dev/null; }

detener() {
  for h in nube nomina licencias correo; do
    if vivo "$h"; then kill "$(cat "$RUN/$h.pid")"; fi
    rm -f "$RUN/$h.pid"
  done
}

iniciar() { # name, first port, arguments
  local nombre="$1" puerto="$2"; shift 2
  if ! vivo "$nombre"; then
    nohup mono "$EXE" "$nombre" "$@" >"$RUN/$nombre.log" 2>&1 &
    echo $! >"$RUN/$nombre.pid"
  fi
  for _ in $(seq 1 60); do
    if (exec 3<>"/dev/tcp/127.0.0.1/$puerto") 2>/dev/null; then echo "$nombre: 127.0.0.1:$puerto"; return 0; fi
    vivo "$nombre" || break
    sleep 0.5
  done
  echo "$nombre did not start (see $RUN/$nombre.log)" >&2
  return 1
}

if [ "${1:-iniciar}" = "detener" ]; then detener; exit 0; fi

[ -f "$EXE" ] || dotnet build "$STUBS/Hosts/Hosts.csproj" -nologo -v q >/dev/null

CERT="$RUN/correo.pfx"
if [ ! -f "$CERT" ] && command -v openssl >/dev/null; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=127.0.0.1/OU=hosts $(date +%s%N)" \
    -addext "subjectAltName=IP:127.0.0.1" -addext "basicConstraints=critical,CA:FALSE" \
    -keyout "$RUN/correo.key" -out "$RUN/correo.pem" 2>/dev/null
  openssl pkcs12 -export -legacy -inkey "$RUN/correo.key" -in "$RUN/correo.pem" -out "$CERT" -passout pass: 2>/dev/null \
    || openssl pkcs12 -export -inkey "$RUN/correo.key" -in "$RUN/correo.pem" -out "$CERT" -passout pass:
  if command -v cert-sync >/dev/null; then cert-sync --user "$RUN/correo.pem" >/dev/null; fi
fi
if [ "${1:-iniciar}" = "certificado" ]; then echo "$CERT"; exit 0; fi

iniciar nube 82 "$NUBE_SEMILLA"
iniciar nomina 5086 "$NOMINA_SEMILLA"
iniciar licencias 5083
iniciar correo 2525 "$RUN/buzon" "$([ -f "$CERT" ] && echo "$CERT")"
