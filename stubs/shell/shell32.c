/* Stand-in for the Windows shell's ShellExecuteA (shell32.dll), built as libshell32.so for Mono: it records the request and reports success. */
/* Each call appends one line, tab-separated, to the file named by $SHELL_STUB_LOG (default
   ${TMPDIR:-/tmp}/shell-stub.log): "ShellExecuteA", the verb (empty for the default verb), the
   file, the parameters and the folder. It returns 42: above 32 is success for ShellExecute. */
#include <stdio.h>
#include <stdlib.h>

static const char *text(const char *s) { return s ? s : ""; }

int ShellExecuteA(void *hwnd, const char *verb, const char *file, const char *params,
                   const char *dir, int show)
{
    char fallback[4096];
    const char *log = getenv("SHELL_STUB_LOG");
    (void)hwnd;
    (void)show;
    if (!log || !*log) {
        const char *tmp = getenv("TMPDIR");
        snprintf(fallback, sizeof fallback, "%s/shell-stub.log", tmp && *tmp ? tmp : "/tmp");
        log = fallback;
    }
    FILE *f = fopen(log, "a");
    if (!f)
        return 2; /* ERROR_FILE_NOT_FOUND: the request could not be recorded */
    fprintf(f, "ShellExecuteA\t%s\t%s\t%s\t%s\n", text(verb), text(file), text(params), text(dir));
    fclose(f);
    return 42;
}
