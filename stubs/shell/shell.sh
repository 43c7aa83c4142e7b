# Stand-in for the Windows shell: builds libshell32.so (shell32.c) and prints the folder that holds it and the PDF reader stand-in (run with bash).
#   shell.sh              builds the folder and prints it: put it on LD_LIBRARY_PATH, where Mono
#                         finds the program's "shell32.dll" as libshell32.so
#   shell.sh --register   also names the folder as the PDF reader's install folder in Mono's
#                         registry ($MONO_REGISTRY_PATH or /etc/mono/registry), HKLM
#                         Software\Adobe\Acrobat Reader\11.0\InstallPath, where the program looks
#                         for acrord32.exe to open its manuals (Mono's Process.Start opens no
#                         documents itself)
# The folder: $SHELL_STUB_DIR, default ${TMPDIR:-/tmp}/shell-stub. Both stand-ins record each
# request as a tab-separated line in $SHELL_STUB_LOG (default ${TMPDIR:-/tmp}/shell-stub.log):
# caller, verb, file, parameters, folder.
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
dir="${SHELL_STUB_DIR:-${TMPDIR:-/tmp}/shell-stub}"
mkdir -p "$dir"
if [[ ! -f "$dir/libshell32.so" || "$here/shell32.c" -nt "$dir/libshell32.so" ]]; then
  gcc -shared -fPIC -O2 -o "$dir/libshell32.so" "$here/shell32.c"
fi
ln -sf "$here/pdf-reader" "$dir/acrord32.exe"
if [[ "${1:-}" == "--register" ]]; then
  key="${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine/software/adobe/acrobat reader/11.0/installpath"
  mkdir -p "$key"
  printf '<values>\n<value name=""\ntype="string">%s</value>\n</values>\n' "$dir" >"$key/values.xml"
fi
echo "$dir"
