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

_myob_register() {
    local here dir lib arch create="" f
    here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
    dir="$here/.odbc"

    while [ $# -gt 0 ]; do
        case "$1" in
            --create) create="$2"; shift 2 || { echo "register.sh: --create needs a file" >&2; return 2; } ;;
            *) echo "register.sh: unknown option $1" >&2; return 2 ;;
        esac
    done

    # The SQLite ODBC driver's path depends on the architecture (x86_64-linux-gnu, aarch64-linux-gnu).
    lib=""
    if command -v dpkg-architecture >/dev/null 2>&1; then
        arch="$(dpkg-architecture -qDEB_HOST_MULTIARCH 2>/dev/null)"
        [ -n "$arch" ] && [ -e "/usr/lib/$arch/odbc/libsqlite3odbc.so" ] && lib="/usr/lib/$arch/odbc/libsqlite3odbc.so"
    fi
    if [ -z "$lib" ]; then
        for f in /usr/lib/*/odbc/libsqlite3odbc.so /usr/lib/odbc/libsqlite3odbc.so /usr/lib64/libsqlite3odbc.so; do
            [ -e "$f" ] && { lib="$f"; break; }
        done
    fi
    if [ -z "$lib" ]; then
        echo "register.sh: libsqlite3odbc.so not found (install libsqliteodbc)" >&2
        return 1
    fi

    mkdir -p "$dir" || return 1
    cat > "$dir/odbcinst.ini" <<EOF || return 1
# Stand-in for MYOB's ODBC driver: the name MYOAU1001 on the SQLite ODBC driver (stubs/myob).
[MYOAU1001]
Description=MYOB company file stand-in (SQLite)
Driver=$lib
Setup=$lib
UsageCount=1
EOF
    [ -e "$dir/odbc.ini" ] || : > "$dir/odbc.ini"

    if [ -n "$create" ]; then
        if [ -e "$create" ]; then
            echo "register.sh: $create exists, kept as it is" >&2
        else
            mkdir -p "$(dirname "$create")" && sqlite3 "$create" < "$here/schema.sql" || return 1
            echo "register.sh: company file $create made from schema.sql" >&2
        fi
    fi

    _myob_dir="$dir"
}

_myob_register "$@" || exit $?
echo "$_myob_dir"
