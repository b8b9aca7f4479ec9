#!/usr/bin/env bash
# Builds 002, 003, stubs, 001 and the tests, starts MariaDB with the schema and runs the tests under
# Mono (forms under Xvfb). Prints "N passed, N failed" last.
set -u
cd "$(dirname "$0")/.."
root=$(pwd)

# What a run needs: Mono, Xvfb and MariaDB from Debian (installed when missing and we are root).
need=""
command -v mono >/dev/null || need="$need mono-complete"
command -v xvfb-run >/dev/null || need="$need xvfb xauth"
command -v mariadbd >/dev/null || command -v mysqld >/dev/null || need="$need mariadb-server"
if [ -n "$need" ] && [ "$(id -u)" = 0 ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi

dotnet build tests/Tellatra.Tests.vbproj -nologo -v q -clp:ErrorsOnly || { echo "0 passed, 1 failed"; exit 1; }

scripts/db.sh start >/dev/null && scripts/db.sh reset >/dev/null || { echo "0 passed, 1 failed"; exit 1; }

export MONO_IOMAP=all
export appdata="${appdata:-/tmp/tellatra-appdata}"
mkdir -p "$appdata/tellatra"
cp 001_Tellatra/sonidos/*.wav "$appdata/tellatra/" 2>/dev/null || true

runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
bin=tests/bin
[ -n "${BUILDROOT:-}" ] && bin="$BUILDROOT/Tellatra.Tests/bin"

# Each test class runs in a runner of its own on a freshly loaded schema, since the program keeps
# its state in shared globals and default form instances; extra arguments run one selection instead.
if [ $# -gt 0 ]; then
  runs=("$*")
else
  runs=()
  for c in $(grep -ohE "^Public Class [A-Za-z]+Tests" tests/*.vb | awk '{print $3}' | sort -u); do
    runs+=("-class Tellatra.Tests.$c")
  done
fi
passed=0; failed=0
for sel in "${runs[@]}"; do
  scripts/db.sh reset >/dev/null
  out=$(mktemp)
  # Mono keeps its file dialogs' last folder under $HOME/.mono; each run starts without one.
  rm -rf "$appdata/home" && mkdir -p "$appdata/home"
  HOME="$appdata/home" timeout -k 10 1200 xvfb-run -a mono "$runner" "$bin/Debug/net48/Tellatra.Tests.dll" -parallel none -noshadow -noappdomain $sel 2>&1 | tee "$out"
  total=$(grep -oE "Total: [0-9]+" "$out" | tail -1 | grep -oE "[0-9]+")
  if [ -z "$total" ]; then
    echo "no summary for: $sel"; failed=$((failed + 1))
  else
    f=$(( $(grep -oE "Failed: [0-9]+" "$out" | tail -1 | grep -oE "[0-9]+") + $(grep -oE "Errors: [0-9]+" "$out" | tail -1 | grep -oE "[0-9]+") ))
    sk=$(grep -oE "Skipped: [0-9]+" "$out" | tail -1 | grep -oE "[0-9]+")
    passed=$((passed + total - f - sk)); failed=$((failed + f))
  fi
  rm -f "$out"
done
echo "$passed passed, $failed failed"
[ "$failed" = 0 ] && [ "$passed" -gt 0 ]
