#!/bin/bash
# Builds the program and its tests, then runs each test in a Mono process of its own (Mono's
# Windows Forms is not safe across the threads that a long run of forms leaves behind), with its
# own registry, settings and folder. Needs an X display in DISPLAY (Xvfb where there is none).
# Arguments name tests to run (Class.Method); none runs them all.
cd "$(dirname "$0")/.."
dotnet build tests/TW08Caddiex64.Tests -c Release -nologo -v q || exit 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
export MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
tests=("$@")
if [ ${#tests[@]} -eq 0 ]; then
  for f in tests/TW08Caddiex64.Tests/*Tests.vb; do
    class=$(basename "$f" .vb)
    for m in $(grep -A1 '<Fact>' "$f" | sed -n 's/.*Public Sub \([A-Za-z]*\)().*/\1/p'); do tests+=("$class.$m"); done
  done
fi
passed=0; failed=0
for t in "${tests[@]}"; do
  for try in 1 2 3; do
    scratch=$(mktemp -d)
    TMPDIR="$scratch" MONO_REGISTRY_PATH="$scratch/registry" HOME="$scratch/home" mono "$runner" tests/TW08Caddiex64.Tests/bin/Release/net48/TW08Caddiex64.Tests.dll \
      -method "TW08Caddiex64.Tests.$t" -parallel none -noappdomain -nologo > "$scratch/log" 2>&1
    # A display that refused the connection ran nothing: try again.
    grep -q "Could not open display" "$scratch/log" || break
    rm -rf "$scratch"
  done
  # The runner's summary decides; Mono may still crash in its own shutdown after it.
  if grep -q "Total: 1, Errors: 0, Failed: 0, Skipped: 0" "$scratch/log"; then
    passed=$((passed + 1)); echo "PASS $t"
  else
    failed=$((failed + 1)); echo "FAIL $t"; grep -v "WARNING\|^$\|gdip_" "$scratch/log"
  fi
  rm -rf "$scratch"
done
echo "$passed passed, $failed failed"
[ $failed -eq 0 ] && [ $passed -gt 0 ]
