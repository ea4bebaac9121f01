#!/usr/bin/env bash
# Installs what the tests need from Debian's packages, builds, and runs the tests under Xvfb and Mono.
set -euo pipefail
cd "$(dirname "$0")"
need="mono-devel libmono-system-windows-forms4.0-cil libmono-system-xml-linq4.0-cil xvfb xauth python3-aiosmtpd"
if ! dpkg -s $need >/dev/null 2>&1; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends $need >/dev/null
fi
dotnet build --nologo -v q Tests.vbproj
runner="$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
# The tests' settings files stay away from the user's; the server listens on port 25 (root).
export XDG_CONFIG_HOME="$(mktemp -d)" MONO_IOMAP=all
cd bin/Debug/net48
set +e
timeout 900 xvfb-run -a mono "$runner" Tests.dll | tee "$XDG_CONFIG_HOME/out.txt"
rc=${PIPESTATUS[0]}
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$XDG_CONFIG_HOME/out.txt" |
  awk '{print "tests: " $1-$2-$3-$4 " passed, " $2+$3 " failed, " $4 " skipped"}'
# A message box on one of the server's threads disables the test thread's windows from that thread, and
# Mono's X11 driver can trip over it (seen in about one run of ten): a failed test runs once more, alone.
failed=$(sed -n 's/^ *\(Tests\.[^ ]*\) \[FAIL\]$/\1/p' "$XDG_CONFIG_HOME/out.txt")
if [ "$rc" -eq 1 ] && [ -n "$failed" ]; then
  rc=0
  for test in $failed; do
    if timeout 300 xvfb-run -a mono "$runner" Tests.dll -method "$test" >"$XDG_CONFIG_HOME/again.txt"; then
      echo "again: $test passed"
    else
      cat "$XDG_CONFIG_HOME/again.txt"
      echo "again: $test failed"
      rc=1
    fi
  done
fi
exit $rc
