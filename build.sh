#!/usr/bin/env bash
# Builds the whole suite in two passes (shared/DESIGN.md) into bin/, then runs the tests.
#   bash build.sh          build and test
#   bash build.sh build    build only
set -uo pipefail
cd "$(dirname "$0")"
ROOT=$(pwd)

# Pass 1: a reference assembly of each part (no method bodies), in whatever order the
# declarations allow: repeated until every part is built or a round makes no progress.
PASS1="004_fensaro/src/fensaro.vbproj
008_NomayeshRalrator/src/NomayeshRalrator.vbproj
009_UpdateFensaroExtract/src/UpdateFensaroExtract.csproj
001_Fensaro/src/Fensaro.vbproj
003_SelbeTo/src/SelbeTo.vbproj
005_calriro/src/calriro.vbproj
006_mivirel/src/mivirel.vbproj
007_Miritor/src/Miritor.vbproj
002_Bravara/src/Bravara.csproj"
# Pass 2: full builds, against the others' reference assemblies, into bin/; with the stand-ins.
PASS2="$(ls stubs/*/*.csproj | grep -v SqlServer)
004_fensaro/src/fensaro.vbproj
001_Fensaro/src/Fensaro.vbproj
008_NomayeshRalrator/src/NomayeshRalrator.vbproj
009_UpdateFensaroExtract/src/UpdateFensaroExtract.csproj
003_SelbeTo/src/SelbeTo.vbproj
005_calriro/src/calriro.vbproj
006_mivirel/src/mivirel.vbproj
007_Miritor/src/Miritor.vbproj
002_Bravara/src/Bravara.csproj"

B="dotnet build -nologo -v:q -clp:ErrorsOnly -p:WarningLevel=0"
fail=0
mkdir -p obj/ref bin
todo="$PASS1"
while [ -n "$todo" ]; do
  left=""
  for p in $todo; do
    if ! $B -p:SuitePass=1 "$p" > "obj/pass1-$(basename "$p").log" 2>&1; then left="$left $p"; fi
  done
  left=$(echo $left)
  if [ "$left" = "$(echo $todo)" ]; then
    for p in $left; do echo "pass 1 failed: $p"; grep -E "error" "obj/pass1-$(basename "$p").log" | sort -u | head -20; done
    fail=1; break
  fi
  todo="$left"
done
for p in $PASS2; do
  echo "pass 2: $p"
  $B "$p" || fail=1
done
cp -f 001_Fensaro/src/setting.ini bin/
# The SQL Server stand-in, and the database files the code copies and attaches, made from db/.
dotnet build -c Release -nologo -v:q -clp:ErrorsOnly stubs/SqlServer/SqlServer.csproj || fail=1
mkdir -p bin/data/DataEmpty
for f in FensaroCompany:DataEmpty/FENSARO_Data Fensaro_Sys:Fensaro_Sys_Data mivirel:mivirel; do
  out="bin/data/${f#*:}.mdf"; src="db/${f%%:*}.sql"
  [ "$out" -nt "$src" ] && continue
  # A batch that fails is reported in the log; the file is made all the same.
  dotnet stubs/SqlServer/bin/Release/net10.0/SqlServerStandIn.dll --data obj/sqlmake \
    --make-file "$src" "$out" > "obj/sqlmake-${f%%:*}.log" 2>&1
  tail -1 "obj/sqlmake-${f%%:*}.log"
  [ -f "$out" ] || fail=1
done
cp -f bin/data/DataEmpty/FENSARO_Data.mdf bin/data/FENSARO_Data.mdf
[ $fail = 0 ] || { echo "BUILD FAILED"; exit 1; }
[ "${1:-}" = build ] && exit 0

# Tests: under Mono, with a virtual display for the forms; the SQL Server stand-in, where it is
# built, serves the databases.
export MONO_IOMAP=all
# Mono's file dialogs open in the last folder used, or in the desktop folder once that one is gone
# (a test's temporary folder); where the desktop folder is missing, Open refuses every file typed.
mkdir -p "$HOME/Desktop"
export NTLM_USER_FILE="$ROOT/obj/sqldata/ntlm_user"
bash stubs/SqlServer/start.sh || fail=1
# One virtual display for the whole run: Xvfb picks a free display number and writes it to
# -displayfd once it accepts connections; every test project then runs on it. -noreset: the server
# does not reset when a project's last window closes, which refused the next project's connection.
rm -f obj/display
Xvfb -displayfd 3 -screen 0 1280x1024x24 -nolisten tcp -noreset 3>obj/display 2>obj/xvfb.log &
xvfb=$!
for _ in $(seq 1 100); do [ -s obj/display ] && break; kill -0 $xvfb 2>/dev/null || break; sleep 0.2; done
if [ -s obj/display ]; then export DISPLAY=":$(head -1 obj/display)"; else echo "Xvfb did not start"; cat obj/xvfb.log; fail=1; fi
passed=0; failed=0
for t in tests/*/*.??proj; do
  [ -e "$t" ] || continue
  # Mono's test host now and then dies natively (heap corruption, "free(): invalid ..."; README
  # "Under Mono"), or hangs as it dies, which the blame collector stops after five minutes on a
  # test: such a project runs once more.
  hang="--blame-hang-timeout 5m --blame-hang-dump-type none"
  dotnet test -nologo "$t" $hang 2>&1 | tee obj/test.log; rc=$?
  # A host that died after its last test (the blame collector says all tests finished) keeps its results.
  # Else the project runs again on fresh databases: the dead run's test left its rows behind.
  if grep -q "Test host process crashed" obj/test.log; then
    if grep -q "All tests finished running" obj/test.log; then rc=0
    else
      bash stubs/SqlServer/stop.sh; rm -rf obj/sqldata; bash stubs/SqlServer/start.sh || fail=1
      dotnet test -nologo "$t" $hang 2>&1 | tee obj/test.log; rc=$?
    fi
  fi
  [ $rc = 0 ] || fail=1
  line=$(grep -E "(Passed|Failed)! +- Failed: +[0-9]+, Passed: +[0-9]+" obj/test.log | tail -1)
  if [ -z "$line" ]; then fail=1; continue; fi
  failed=$((failed + $(echo "$line" | sed -E 's/.*Failed: +([0-9]+),.*/\1/')))
  passed=$((passed + $(echo "$line" | sed -E 's/.*Passed: +([0-9]+),.*/\1/')))
done
kill $xvfb 2>/dev/null; wait $xvfb 2>/dev/null
bash stubs/SqlServer/stop.sh
echo "$passed passed, $failed failed"
[ $failed = 0 ] || fail=1
exit $fail
