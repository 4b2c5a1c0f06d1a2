#!/usr/bin/env bash
# Stand-in for the editor's folder (poseidon.exe, a host program that is not rebuilt here).
# Lays out at the path given what the installer checks for: poseidon.exe is a script that
# appends its start and arguments to poseidon.log beside it and then waits, so it runs as a
# process named "poseidon"; poseidon.dll and restoreDefault.exe only need to exist.
set -e
dir=${1:?usage: stubs/editor-folder.sh FOLDER}
mkdir -p "$dir/Data/Packages/BIS_Common/menus" "$dir/Docs & Licences" "$dir/Extra"
echo "stand-in for the editor's poseidon.dll" > "$dir/poseidon.dll"
echo "stand-in for the editor's restoreDefault.exe" > "$dir/restoreDefault.exe"
cat > "$dir/poseidon.exe" <<'END'
#!/usr/bin/env bash
# Stand-in for the editor poseidon.exe: logs its start and arguments, then waits.
echo "started $*" >> "$(dirname "$0")/poseidon.log"
exec -a poseidon sleep 300
END
chmod +x "$dir/poseidon.exe"
