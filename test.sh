#!/usr/bin/env bash
# Builds everything, starts the site with a fresh database (start.sh) and runs the tests against it.
set -euo pipefail
cd "$(dirname "$0")"
mkdir -p .run
./start.sh > .run/start.log 2>&1 &
site=$!
trap 'kill $site 2>/dev/null; wait $site || true' EXIT
until grep -q "Uniform Issue page:" .run/start.log; do
  kill -0 $site 2>/dev/null || { cat .run/start.log; exit 1; }
  sleep 1
done
dotnet test tests/UniformIssue.Tests/UniformIssue.Tests.vbproj
