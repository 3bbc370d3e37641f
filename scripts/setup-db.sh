#!/usr/bin/env bash
# Sets up the AutoLib PostgreSQL database.
# Usage: scripts/setup-db.sh [--fresh] [DBNAME] [OUTDIR]
#   DBNAME  database name (default AutoLib; PostgreSQL's name is its lower case)
#   OUTDIR  folder that gets ConnectionString.Txt when it has none (default src/bin/Debug/net48)
#   --fresh drop the database first and create it anew from src/Database/AutoLib.sql
# Starts PostgreSQL 15 (cluster "main") if it is not running, creates the role autolib
# (password autolib) if missing and the database from src/Database/AutoLib.sql if missing.
# Run as root or as postgres.
set -euo pipefail

FRESH=0
ARGS=()
for a in "$@"; do
    case "$a" in
        --fresh) FRESH=1 ;;
        *) ARGS+=("$a") ;;
    esac
done
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
DBNAME="${ARGS[0]:-AutoLib}"
OUTDIR="${ARGS[1]:-$ROOT/src/bin/Debug/net48}"
DB="$(printf '%s' "$DBNAME" | tr '[:upper:]' '[:lower:]')"
SCHEMA="$ROOT/src/Database/AutoLib.sql"

as_postgres() {
    if [ "$(id -un)" = postgres ]; then "$@"; else su postgres -s /bin/sh -c "$(printf '%q ' "$@")"; fi
}
psql_admin() { as_postgres psql -X -q -v ON_ERROR_STOP=1 "$@"; }

# Start the server.
if ! pg_lsclusters -h 2>/dev/null | awk '$1=="15" && $2=="main" {print $4}' | grep -q online; then
    pg_ctlcluster 15 main start || service postgresql start
fi
for _ in $(seq 1 30); do
    as_postgres pg_isready -q && break
    sleep 1
done

# Role.
if [ "$(psql_admin -tAc "SELECT 1 FROM pg_roles WHERE rolname = 'autolib'")" != 1 ]; then
    psql_admin -c "CREATE ROLE autolib LOGIN SUPERUSER PASSWORD 'autolib'"
fi

# Database.
exists="$(psql_admin -tAc "SELECT 1 FROM pg_database WHERE datname = '$DB'")"
if [ "$FRESH" = 1 ] && [ "$exists" = 1 ]; then
    psql_admin -c "DROP DATABASE \"$DB\" WITH (FORCE)"
    exists=""
fi
if [ "$exists" != 1 ]; then
    psql_admin -c "CREATE DATABASE \"$DB\" OWNER autolib"
    PGPASSWORD=autolib psql -X -q -v ON_ERROR_STOP=1 -h localhost -U autolib -d "$DB" -f "$SCHEMA"
fi

# The OfficeSys stand-in (stubs/OfficeSys/officesys.sql), created once and shared.
if [ "$(psql_admin -tAc "SELECT 1 FROM pg_database WHERE datname = 'officesys'")" != 1 ]; then
    psql_admin -c "CREATE DATABASE officesys OWNER autolib"
    PGPASSWORD=autolib psql -X -q -v ON_ERROR_STOP=1 -h localhost -U autolib -d officesys -f "$ROOT/stubs/OfficeSys/officesys.sql"
fi

# Connection strings for the program (Initial Catalog directly followed by ;Data Source=). A
# ConnectionString.Txt already there is kept (Utility > Connection To Database Server writes it),
# unless --fresh.
mkdir -p "$OUTDIR"
[ "$FRESH" = 0 ] && [ -f "$OUTDIR/ConnectionString.Txt" ] || printf 'Provider=SQLOLEDB;Initial Catalog=%s;Data Source=localhost;User ID=autolib;Password=autolib\r\n' "$DBNAME" > "$OUTDIR/ConnectionString.Txt"
printf 'Provider=SQLOLEDB;Initial Catalog=OfficeSys;Data Source=localhost;User ID=autolib;Password=autolib\r\n' > "$OUTDIR/ConnectionStringOfficeSys.Txt"
echo "Database $DB ready; connection string in $OUTDIR/ConnectionString.Txt"
