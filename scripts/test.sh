#!/usr/bin/env bash
# Builds everything, starts the stand-ins on a fresh database and runs the tests under Mono and Xvfb,
# one test class per process (the forms' default instances and PublicVar are process-wide).
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
bash scripts/build.sh || { echo "0 passed, 1 failed"; exit 1; }
bash scripts/services.sh fresh
export LANG=fr_FR.UTF-8 MONO_IOMAP=all PATH="$root/stubs/adb:$PATH" ADB_LOG="$root/run/adb.log"
# Un document ouvert par le programme (xdg-open) n'est affiché dans aucun navigateur pendant les tests
export BROWSER=true
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
mkdir -p run
# Un seul serveur X pour toutes les classes (xvfb-run par classe reste parfois bloqué à son démarrage)
# -displayfd : Xvfb choisit un numéro libre et ne l'écrit qu'une fois prêt à accepter des clients
# (le premier démarrage sur une machine neuve peut prendre bien plus que quelques secondes).
: > run/xvfb.display
Xvfb -displayfd 3 -screen 0 1600x1000x24 -nolisten tcp 3>run/xvfb.display >run/xvfb.log 2>&1 & xvfb=$!
trap 'kill $xvfb 2>/dev/null' EXIT
n=; for i in $(seq 1 600); do
  n=$(tr -dc 0-9 < run/xvfb.display); [ -n "$n" ] && break
  kill -0 $xvfb 2>/dev/null || break; sleep 0.1
done
if [ -z "$n" ]; then
  echo "Xvfb s'est arrêté ou n'accepte aucun client après 60 s : les tests ne sont pas lancés."; tail -5 run/xvfb.log
  echo "0 passed, 1 failed"; exit 1
fi
export DISPLAY=:$n
: > run/tests.log
cd build/tests
total=0; failed=0
for c in $(grep -ho '^Public Class [A-Za-z]*Tests' "$root"/tests/*.vb | awk '{print $3}' | sort); do
  # Une classe qui échoue ou reste bloquée (Mono sous Xvfb) est relancée une fois.
  for essai in 1 2; do
    timeout -k 10 400 mono "$runner" Fennedex.Tests.dll -class "Fennedex.Tests.$c" -parallel none -noshadow -verbose > "$root/run/$c.log" 2>&1
    grep -q 'Failed: 0, Skipped' "$root/run/$c.log" && break
  done
  cat "$root/run/$c.log" | tee -a "$root/run/tests.log" | grep -E '\[FAIL\]|Total:'
  t=$(grep -oE 'Total: [0-9]+' "$root/run/$c.log" | grep -oE '[0-9]+')
  f=$(grep -oE 'Failed: [0-9]+' "$root/run/$c.log" | grep -oE '[0-9]+')
  e=$(grep -oE 'Errors: [0-9]+' "$root/run/$c.log" | grep -oE '[0-9]+')
  if [ -z "$t" ]; then echo "$c: the runner stopped before its summary"; tail -5 "$root/run/$c.log"; failed=$((failed + 1)); continue; fi
  total=$((total + t)); failed=$((failed + f + e))
done
echo "$((total - failed < 0 ? 0 : total - failed)) passed, $failed failed"
[ "$failed" = 0 ] && [ "$total" -gt 0 ]
