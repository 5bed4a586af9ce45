#!/usr/bin/env bash
# Installs what the project needs to build and run here (see README): Mono 6.8 with Windows Forms,
# Visual Basic, ASP.NET and the service host, Xvfb, fastcgi-mono-server4 and nginx.
set -e
SUDO=""; [ "$(id -u)" = 0 ] || SUDO=sudo
$SUDO apt-get update -q
DEBIAN_FRONTEND=noninteractive $SUDO apt-get install -y -q --no-install-recommends \
  mono-devel mono-4.0-service \
  libmono-system-windows-forms4.0-cil libmono-system-web4.0-cil libmono-system-web-services4.0-cil \
  mono-fastcgi-server4 nginx-light xvfb xauth curl ca-certificates sqlite3
