#!/usr/bin/env bash
# Run as root: installs what the program and its tests need from Debian's packages, starts
# PostgreSQL, makes the role and database that the default connection string names, and loads
# src/Schema.sql into that database when it is new.
set -euo pipefail
cd "$(dirname "$0")"
packages="mono-devel libgdiplus xvfb xauth postgresql"
if ! dpkg -s $packages >/dev/null 2>&1; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q $packages
fi
pg_ctlcluster 15 main status >/dev/null || pg_ctlcluster 15 main start
query() { su postgres -c "psql -qtAc \"$1\""; }
if [ -z "$(query "select 1 from pg_roles where rolname = 'addressbook'")" ]; then
    query "create role addressbook login password 'addressbook'"
fi
if [ -z "$(query "select 1 from pg_database where datname = 'addressbook'")" ]; then
    query "create database addressbook owner addressbook"
    PGPASSWORD=addressbook psql -h localhost -U addressbook -d addressbook -v ON_ERROR_STOP=1 -q -f src/Schema.sql
fi
