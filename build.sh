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
003_SelbeTo/src/SelbeTo.vbproj"
# Pass 2: full builds, against the others' reference assemblies, into bin/.
PASS2="004_fensaro/src/fensaro.vbproj
008_NomayeshRalrator/src/NomayeshRalrator.vbproj
009_UpdateFensaroExtract/src/UpdateFensaroExtract.csproj"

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
[ $fail = 0 ] || { echo "BUILD FAILED"; exit 1; }
[ "${1:-}" = build ] && exit 0

# Tests: under Mono, with a virtual display for the forms.
export MONO_IOMAP=all
for t in tests/*/*.??proj; do
  [ -e "$t" ] || continue
  xvfb-run -a dotnet test -nologo "$t" || fail=1
done
exit $fail
