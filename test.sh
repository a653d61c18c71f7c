#!/bin/bash
# Builds every project and runs the tests under Mono; ends with the runner's summary.
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all
flock /tmp/daltano-build.lock dotnet build DaltaNo.slnx -nologo -v q -clp:ErrorsOnly
mono tests/DaltaNo.Tests/bin/xunit.console.exe tests/DaltaNo.Tests/bin/DaltaNo.Tests.dll -parallel none -noappdomain
