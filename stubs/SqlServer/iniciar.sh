#!/usr/bin/env bash
# Starts the SQL Server stand-in (SqlServer.exe, see Servidor.cs) in the background for
# 127.0.0.1\SQLEXPRESS (login sa / TalviVan), waits until it accepts connections and prints its
# pid. Stop it with: kill <pid>
#   stubs/SqlServer/iniciar.sh [data folder]     (default: stubs/SqlServer/bin/data)
#   SQLSRV_PORT=14330 (TCP port; the browser answer on UDP 1434 gives it to the clients)
set -uo pipefail
dir=$(cd "$(dirname "$0")" && pwd)
exe="$dir/bin/Debug/net48/SqlServer.exe"
datos=${1:-$dir/bin/data}
puerto=${SQLSRV_PORT:-14330}
[ -f "$exe" ] || dotnet build "$dir/SqlServer.csproj" -nologo -v q >&2 || exit 1
if (exec 3<>"/dev/tcp/127.0.0.1/$puerto") 2>/dev/null; then
  echo "port $puerto is already in use (is the stand-in running already?)" >&2
  exit 1
fi
mkdir -p "$datos"
nohup mono "$exe" --data "$datos" --port "$puerto" >>"$datos/SqlServer.log" 2>&1 </dev/null &
pid=$!
for _ in $(seq 1 150); do
  kill -0 "$pid" 2>/dev/null || { echo "the SQL Server stand-in did not start; see $datos/SqlServer.log" >&2; exit 1; }
  if (exec 3<>"/dev/tcp/127.0.0.1/$puerto") 2>/dev/null; then echo "$pid"; exit 0; fi
  sleep 0.1
done
echo "the SQL Server stand-in did not open port $puerto; see $datos/SqlServer.log" >&2
kill "$pid" 2>/dev/null
exit 1
