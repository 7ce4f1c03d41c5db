#!/bin/bash
# Builds and runs all tests on a clean checkout: starts MariaDB and Xvfb when they are not running,
# creates a fresh test database from schema.sql and seed.sql, then runs `dotnet test` (net48 under Mono).
set -e -o pipefail
cd "$(dirname "$0")/.."
. scripts/env.sh
scripts/db.sh unifees_test
dotnet test UniFees.sln "$@" 2>&1 | tee /tmp/unifees-test.log
grep -E "^(Passed|Failed)!|Total tests" /tmp/unifees-test.log | tail -3
