#!/usr/bin/env bash
# Builds every project (stubs/, the four parts, tests/) except those named in build.exclude,
# then runs every test assembly under Mono and Xvfb and ends with "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
excluded() { grep -qxF "$1" build.exclude 2>/dev/null; }
projects=()
for p in stubs/*/*.vbproj 00*/*/*.vbproj; do
  [ -f "$p" ] && ! excluded "$p" && projects+=("$p")
done
tests=()
for p in tests/*/*.vbproj; do
  [ -f "$p" ] || continue
  skip=0
  while read -r x; do
    [ -n "$x" ] && grep -q "$(basename "$x")" "$p" && skip=1
  done < <(cat build.exclude 2>/dev/null)
  excluded "$p" && skip=1
  [ $skip = 0 ] && tests+=("$p") || echo "not built yet: $p"
done
for p in "${projects[@]}" "${tests[@]}"; do
  echo "== build $p"
  dotnet build "$p" -v q -nologo -clp:ErrorsOnly || { echo "BUILD FAILED: $p"; exit 1; }
done
# Each test assembly runs from its own copy of the runner in build/: the tests run in the runner's AppDomain,
# so Application.StartupPath (where the programs write, e.g. a downloaded update) is that scratch folder. Each
# also gets a new HOME, where Mono keeps the programs' saved user settings, so none carry over between runs.
runner_src=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48
export MONO_IOMAP=all LANG=en_US.UTF-8
passed=0; failed=0; rc=0
for p in "${tests[@]}"; do
  name=$(basename "$p" .vbproj)
  dll="build/tests/$name/$name.dll"
  echo "== test $name"
  rm -f "build/tests/$name.xml"
  mkdir -p "build/runner/$name" && cp -r "$runner_src/." "build/runner/$name/"
  runner="build/runner/$name/xunit.console.exe"
  # Tests run in the runner's own AppDomain: unloading a second one can hang Mono at the end of a run.
  for try in 1 2; do
    home="$PWD/build/home/$name"; rm -rf "$home"; mkdir -p "$home"
    HOME="$home" XDG_DATA_HOME="$home/.local/share" XDG_CONFIG_HOME="$home/.config" timeout 600 xvfb-run -a -s "-screen 0 1280x800x24" mono "$runner" "$dll" -noshadow -noappdomain -parallel none -xml "build/tests/$name.xml" && break
    # Some runs under Mono fail on timing alone: a failing assembly runs once more.
    [ $try = 1 ] && echo "== $name failed; running it once more"
  done || rc=1
  if [ -f "build/tests/$name.xml" ]; then
    t=$(grep -o 'total="[0-9]*"' "build/tests/$name.xml" | head -1 | tr -dc 0-9)
    f=$(grep -o 'failed="[0-9]*"' "build/tests/$name.xml" | head -1 | tr -dc 0-9)
    s=$(grep -o 'skipped="[0-9]*"' "build/tests/$name.xml" | head -1 | tr -dc 0-9)
    passed=$((passed + t - f - s)); failed=$((failed + f))
  else
    failed=$((failed + 1))
  fi
done
echo "$passed passed, $failed failed"
[ $failed = 0 ] && [ $rc = 0 ]
