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
# A server left from an earlier run may still be stopping, or gone and leave its pid file behind.
for try in $(seq 30); do
    pg_isready -q && break
    pg_ctlcluster 15 main start || sleep 1
done
query() { su postgres -c "psql -qtAc \"$1\""; }
if [ -z "$(query "select 1 from pg_roles where rolname = 'addressbook'")" ]; then
    query "create role addressbook login password 'addressbook'"
fi
if [ -z "$(query "select 1 from pg_database where datname = 'addressbook'")" ]; then
    query "create database addressbook owner addressbook"
    PGPASSWORD=addressbook psql -h localhost -U addressbook -d addressbook -v ON_ERROR_STOP=1 -q -f src/Schema.sql
fi
