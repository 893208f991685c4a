#!/usr/bin/env bash
# Builds the site into src/bin and copies the page's front-end libraries from npm into src/.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build src/App.vbproj -nologo -v:q
dotnet build stubs/Stubs.vbproj -nologo -v:q
[ -d node_modules/jquery ] || npm ci --no-audit --no-fund
mkdir -p src/Scripts src/CSS src/jqueryui/css/cupertino
cp node_modules/jquery/dist/jquery.min.js node_modules/jquery-ui-dist/jquery-ui.min.js \
   node_modules/jquery-datetimepicker/build/jquery.datetimepicker.full.min.js src/Scripts/
cp node_modules/jquery-datetimepicker/build/jquery.datetimepicker.min.css src/CSS/jquery.datetimepicker.css
cp node_modules/jquery-ui-themes/themes/cupertino/jquery-ui.min.css src/jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css
cp -r node_modules/jquery-ui-themes/themes/cupertino/images src/jqueryui/css/cupertino/
