#!/bin/bash
# Builds WINAPP into out/, makes the database from the schema when there is none, and starts
# the program with Mono under Xvfb.
set -e
cd "$(dirname "$0")"
dotnet build src/WINAPP.vbproj -nologo -v q -o out
OUT=$(pwd)/out
mkdir -p "$OUT/SqlData" "$OUT/DATA" "$OUT/DES" "$OUT/PHOTO" "$OUT/Temp" "$OUT/Bak" "$OUT/Update"
if [ ! -f "$OUT/SqlData/WINAPP.db" ]; then
    python3 - "$OUT" <<'PY'
import glob, os, sqlite3, sys
out = sys.argv[1]
for f in glob.glob(os.path.join(out, 'Database', '*.sql')):
    name = os.path.basename(f)[:-4]
    target = os.path.join(out, 'SqlData', 'WINAPP.db') if name == 'WINAPP' else os.path.join(out, 'DATA', name)
    con = sqlite3.connect(target)
    con.executescript(open(f, encoding='utf-8').read())
    con.commit()
    con.close()
# The program's folders, as the path window (Apppath) saves them on a first run.
con = sqlite3.connect(os.path.join(out, 'SqlData', 'WINAPP.db'))
con.execute("INSERT INTO Path (DataPath, DesPath, PhotoPath, ShearPath, TempPath, BakPath, UpdatePath, XlsExpPath) VALUES (?,?,?,?,?,?,?,?)",
            [os.path.join(out, d) for d in ('DATA', 'DES', 'PHOTO', 'PHOTO', 'Temp', 'Bak', 'Update', 'Bak')])
con.commit()
con.close()
PY
fi
cd "$OUT"
MONO_IOMAP=all LANG=en_GB.UTF-8 exec xvfb-run -a mono WINAPP.exe "$@"
