#!/usr/bin/env bash
# Runs the tests against a freshly loaded database: see run.sh.
exec "$(dirname "$0")/run.sh" test
