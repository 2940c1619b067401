#!/usr/bin/env bash
# Lays the stand-in for the suite's other programs (stubs/Module) into the folder $1 under every
# name the menu starts. Names that differ only in case are links to one file, as on Windows.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
dir=$1
dotnet build "$root/stubs/Module/Module.vbproj" -nologo -v q -o "$root/stubs/Module/bin/out" >/dev/null
exe="$root/stubs/Module/bin/out/module.exe"
for n in betalen.exe EmplMut.exe Journaal.exe LIV.exe LogiMail.exe LogiZip.exe PrintWerknemerGegevens.exe \
    TeamViewerQS_nl.exe VerzamelLoonStaat.exe WgMut.exe cordaresolp.exe eindheffing.exe grondies.exe \
    grootboek.exe impadm.exe impderden.exe instell.exe jaaropgaaf.exe logicrypt.exe looncode.exe notities.exe \
    opslag.exe premiekorr.exe salberD.exe silentupdate.exe slipkill.exe spaww.exe wabjaar.exe wijzigdatum.exe \
    wkr.exe loonaangifte.exe upa.exe APG.exe PloDiv.exe loonstaat.exe; do
    rm -f "$dir/$n"
    cp "$exe" "$dir/$n"
done
for pair in "loonaangifte.exe LOONAANGIFTE.EXE" "upa.exe UPA.EXE" "APG.exe APG.EXE" "PloDiv.exe PLODIV.EXE" "loonstaat.exe LoonStaat.exe"; do
    set -- $pair
    ln -sfn "$1" "$dir/$2"
done
