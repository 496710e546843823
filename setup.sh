#!/bin/bash
# Installs what the build, the site and the tests need (as root, on Debian).
set -e
cd "$(dirname "$0")"
apt-get update
DEBIAN_FRONTEND=noninteractive apt-get install -y mono-devel mono-fastcgi-server4 nginx-light llvm curl
command -v npm || DEBIAN_FRONTEND=noninteractive apt-get install -y nodejs npm
npm install --no-save jquery@3.4.1
