#!/usr/bin/env bash
# Starts the SQL Server stand-in (shared/DESIGN.md) on 127.0.0.1:1433 unless something answers there.
# Data folder: $SQLSTANDIN_DATA or <repo root>/obj/sqldata. Databases named by db/*.sql are made at start.
set -e
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
root="$(cd "$here/../.." && pwd)"
data="${SQLSTANDIN_DATA:-$root/obj/sqldata}"
answers() { (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; }
if answers; then exit 0; fi
dll="$here/bin/Release/net10.0/SqlServerStandIn.dll"
newest_src="$(find "$here" -maxdepth 1 \( -name '*.cs' -o -name '*.csproj' \) -newer "$dll" 2>/dev/null | head -1)"
if [ ! -f "$dll" ] || [ -n "$newest_src" ]; then
  dotnet build -c Release -nologo -v:q -clp:ErrorsOnly "$here/SqlServer.csproj" >&2
fi
mkdir -p "$data"
# For "integrated security=true": Mono's SqlClient needs gss-ntlmssp and NTLM_USER_FILE naming a
# file with one line DOMAIN:user:password (any values; the stand-in accepts any login).
[ -f "$data/ntlm_user" ] || echo "WORKGROUP:fensaro:fensaro" >"$data/ntlm_user"
nohup dotnet "$dll" --data "$data" --scripts "$root/db" >"$data/server.log" 2>&1 &
echo $! >"$data/server.pid"
for _ in $(seq 1 600); do
  if answers; then exit 0; fi
  if ! kill -0 "$(cat "$data/server.pid")" 2>/dev/null; then cat "$data/server.log" >&2; exit 1; fi
  sleep 0.5
done
echo "SQL Server stand-in did not start; see $data/server.log" >&2
exit 1
