#!/bin/bash
# Installs what the page needs to build, run and be tested: Mono's System.Web with its FastCGI
# server, nginx, PostgreSQL, the .NET SDK's NuGet restore, and jQuery 3.2.1 as src/Scripts.
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
need=""
for cmd in mono fastcgi-mono-server4 nginx; do command -v $cmd >/dev/null || need=1; done
ls /usr/lib/postgresql/*/bin/initdb >/dev/null 2>&1 || need=1
if [ -n "$need" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete mono-fastcgi-server4 nginx-light postgresql >/dev/null
fi
if [ ! -f "$ROOT/src/Scripts/jquery-3.2.1.js" ]; then
    tmp=$(mktemp -d)
    (cd "$tmp" && npm pack --silent jquery@3.2.1 >/dev/null && tar xzf jquery-3.2.1.tgz)
    mkdir -p "$ROOT/src/Scripts"
    cp "$tmp/package/dist/jquery.js" "$ROOT/src/Scripts/jquery-3.2.1.js"
    rm -rf "$tmp"
fi
dotnet restore "$ROOT/src/App.vbproj" >/dev/null
