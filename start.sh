#!/usr/bin/env bash
# The README's start command: PostgreSQL and the SQL Server replacement on 127.0.0.1, then
# easyaccount.exe under Mono (add xvfb-run -a in front where there is no screen).
set -e
cd "$(dirname "$0")"
bash stubs/SqlServer/start.sh
[ -f easyaccount/src/bin/Debug/easyaccount.exe ] || dotnet build easyaccount.slnx -nologo -v q
# The print command's stand-in (stubs/Cmd) is found as cmd.exe in the PATH, where Mono's Process.Start looks.
[ -f stubs/Cmd/bin/Debug/cmd.exe ] || dotnet build stubs/Cmd/Cmd.vbproj -nologo -v q
export PATH="$PWD/stubs/Cmd/bin/Debug:$PATH"
cd easyaccount/src/bin/Debug
# The program names files on drive C: (the backup it copies); here C: is the root folder.
ln -sfn / C:
# Dates are read and written as dd/MM/yyyy text, as under the regional settings the program was
# written for; MONO_IOMAP lets its backslash paths stay.
export LANG=en_GB.UTF-8 MONO_IOMAP=all
exec mono easyaccount.exe "$@"
