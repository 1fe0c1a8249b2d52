#!/usr/bin/env bash
# Compila la solución y pasa todas las pruebas bajo Mono en un Xvfb; termina con la línea "N passed, N failed".
set -euo pipefail
cd "$(dirname "$0")"
dotnet build Suite.sln -nologo -v q -clp:ErrorsOnly
ejecutor="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net472"
salida=resultados-pruebas
rm -rf "$salida"; mkdir -p "$salida/ejecutor"
find "$ejecutor" -maxdepth 1 -type f -exec cp {} "$salida/ejecutor/" \;
# Las pruebas de la solución: tests/X.Tests/X.Tests.vbproj -> tests/X.Tests/bin/Debug/X.Tests.dll
mapfile -t pruebas < <(dotnet sln Suite.sln list | sed -n 's#^\(tests/.*\)/\([^/]*\.Tests\)\.vbproj$#\1/bin/Debug/\2.dll#p')
export MONO_IOMAP=all LANG=es_ES.UTF-8
timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$salida/ejecutor/xunit.console.exe" "${pruebas[@]}" \
    -noappdomain -parallel none -xml "$salida/resultado.xml" || true
python3 - "$salida/resultado.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
raiz = ET.parse(sys.argv[1]).getroot()
total = sum(int(a.get('total', 0)) for a in raiz.iter('assembly'))
fallos = sum(int(a.get('failed', 0)) + int(a.get('errors', 0)) for a in raiz.iter('assembly'))
saltadas = sum(int(a.get('skipped', 0)) for a in raiz.iter('assembly'))
for prueba in raiz.iter('test'):
    if prueba.get('result') == 'Fail':
        print('FALLO', prueba.get('name'), prueba.get('time'), (prueba.findtext('failure/message') or '').strip()[:500])
        print('\n'.join((prueba.findtext('failure/stack-trace') or '').strip().splitlines()[:6]))
print(f"{total - fallos - saltadas} passed, {fallos} failed" + (f", {saltadas} skipped" if saltadas else ""))
sys.exit(1 if fallos or total == 0 else 0)
PY
