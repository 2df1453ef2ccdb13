#!/usr/bin/env bash
# Compiles each form's .resx here into ../src/Resources/EzConfig.<Form>.resources with Mono's resgen
# (mono-complete). The .NET SDK's GenerateResource cannot write pictures or icons for net48 without
# System.Resources.Extensions, whose reader Mono lacks, so the compiled files are kept in the repository
# and EzConfig.vbproj embeds them as they are. Run again after changing a .resx.
set -e
cd "$(dirname "$0")"
for f in *.resx; do resgen "$f" "../src/Resources/EzConfig.${f%.resx}.resources"; done
