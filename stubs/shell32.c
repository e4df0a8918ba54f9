/*
 * Stand-in for Windows' shell (shell32.dll), for running Print File Manager where there is none.
 * The build compiles it into libshell32.dll.so beside the program, where Mono looks for
 * shell32.dll.
 *
 * ShellExecuteA opens nothing: it records the operation and the file it is given (a mailto: URI
 * when the program opens an e-mail) as a line of shell.log in the outbox folder, named by the
 * environment variable PFM_OUTBOX (default: outbox in the working folder), with line breaks in
 * the file written as %0D and %0A. It answers success (42) when the line is written, else 0.
 */
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <sys/stat.h>

int ShellExecuteA(int hwnd, const char *operation, const char *file, const char *parameters,
                  const char *directory, int show)
{
    const char *outbox = getenv("PFM_OUTBOX");
    char path[4096];
    FILE *log;
    const char *c;

    (void)hwnd;
    (void)parameters;
    (void)directory;
    (void)show;
    if (!outbox || !*outbox)
        outbox = "outbox";
    if (mkdir(outbox, 0777) != 0 && errno != EEXIST)
        return 0;
    snprintf(path, sizeof path, "%s/shell.log", outbox);
    log = fopen(path, "a");
    if (!log)
        return 0;
    fprintf(log, "%s ", operation ? operation : "open");
    for (c = file ? file : ""; *c; c++) {
        if (*c == '\r')
            fputs("%0D", log);
        else if (*c == '\n')
            fputs("%0A", log);
        else
            fputc(*c, log);
    }
    fputc('\n', log);
    return fclose(log) == 0 ? 42 : 0;
}
