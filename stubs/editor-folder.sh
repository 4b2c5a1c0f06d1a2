#!/usr/bin/env bash
# Stand-in for the editor's folder (poseidon.exe, a host program that is not rebuilt here).
# Lays out at the path given what the installer checks for: poseidon.exe is a script that
# appends its start and arguments to poseidon.log beside it and then waits as a process named
# "poseidon" (Mono names a process after its executable file, so it runs a copy of sleep named
# so); poseidon.dll and restoreDefault.exe only need to exist.
set -e
dir=${1:?usage: stubs/editor-folder.sh FOLDER}
mkdir -p "$dir/Data/Packages/BIS_Common/menus" "$dir/Docs & Licences" "$dir/Extra"
echo "stand-in for the editor's poseidon.dll" > "$dir/poseidon.dll"
echo "stand-in for the editor's restoreDefault.exe" > "$dir/restoreDefault.exe"
cat > "$dir/poseidon.exe" <<'END'
#!/usr/bin/env bash
# Stand-in for the editor poseidon.exe: logs its start and arguments, then waits.
here=$(dirname "$0")
echo "started $*" >> "$here/poseidon.log"
exec "$here/poseidon" 300
END
chmod +x "$dir/poseidon.exe"
cp "$(command -v sleep)" "$dir/poseidon"
