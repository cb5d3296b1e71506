#!/usr/bin/env bash
# Stand-in for MYOB's ODBC driver: registers the driver name MYOAU1001 with unixODBC, pointing at
# Debian's SQLite ODBC driver (package libsqliteodbc). clsMYOBInterface's connection string
# "Driver={MYOAU1001};Database=<MYOBDatabase setting>;TYPE=MYOB;..." then opens a SQLite company
# file made from schema.sql; the SQLite driver ignores MYOB's other keys.
#
# No root needed: the registration is an odbcinst.ini in stubs/myob/.odbc, and unixODBC reads it
# when ODBCSYSINI names that folder (which then replaces the system driver list for the program).
#
# Usage:
#   export ODBCSYSINI="$(stubs/myob/register.sh)"   registers and prints the folder
#   stubs/myob/register.sh --create FILE            also makes the company file FILE from
#                                                   schema.sql (an existing FILE is kept)
set -euo pipefail
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
dir="$here/.odbc"
create=""
case "${1:-}" in
    "") ;;
    --create) create="${2:?register.sh: --create needs a file}" ;;
    *) echo "register.sh: unknown option $1" >&2; exit 2 ;;
esac

# The SQLite ODBC driver's path depends on the architecture (x86_64-linux-gnu, aarch64-linux-gnu).
lib=""
for f in /usr/lib/*/odbc/libsqlite3odbc.so /usr/lib/odbc/libsqlite3odbc.so /usr/lib64/libsqlite3odbc.so; do
    [ -e "$f" ] && { lib="$f"; break; }
done
if [ -z "$lib" ]; then
    echo "register.sh: libsqlite3odbc.so not found (install libsqliteodbc)" >&2
    exit 1
fi

mkdir -p "$dir"
cat > "$dir/odbcinst.ini" <<INI
# Stand-in for MYOB's ODBC driver: the name MYOAU1001 on the SQLite ODBC driver (stubs/myob).
[MYOAU1001]
Description=MYOB company file stand-in (SQLite)
Driver=$lib
Setup=$lib
UsageCount=1
INI
[ -e "$dir/odbc.ini" ] || : > "$dir/odbc.ini"

if [ -n "$create" ]; then
    if [ -e "$create" ]; then
        echo "register.sh: $create exists, kept as it is" >&2
    else
        mkdir -p "$(dirname "$create")"
        sqlite3 "$create" < "$here/schema.sql"
        echo "register.sh: company file $create made from schema.sql" >&2
    fi
fi

echo "$dir"
