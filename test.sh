#!/usr/bin/env bash
# Installs what is missing on Debian (Mono, Xvfb), builds every project and runs every test:
# the web program's under Mono in a virtual display, the interop library's under Mono.
set -u
cd "$(dirname "$0")"
missing=""
for package in mono-complete xvfb xauth; do
    dpkg -s "$package" >/dev/null 2>&1 || missing="$missing $package"
done
if [ -n "$missing" ]; then
    apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y $missing || exit 1
fi
for project in 001_web/tests/web.Tests.vbproj 002_RDSSERVERHOSTLib/tests/RDSSERVERHOSTLib.Tests.csproj 002_RDSSERVERHOSTLib/example/Example.csproj; do
    dotnet build "$project" -nologo -v q || exit 1
done
runner="$(dotnet nuget locals global-packages --list | sed 's/^[^:]*: *//')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
status=0
(cd 001_web/tests/bin/Debug/net48 && xvfb-run -a mono "$runner" web.Tests.dll -appdomains denied) || status=1
(cd 002_RDSSERVERHOSTLib/tests/bin/Debug/net48 && mono "$runner" RDSSERVERHOSTLib.Tests.dll -appdomains denied) || status=1
exit $status
