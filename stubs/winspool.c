/*
 * Stand-in for Windows' print spooler (winspool.drv) and the device behind it, for running
 * Print File Manager where there is none. The build compiles it into libwinspool.drv.so beside
 * the program, where Mono looks for winspool.drv.
 *
 * Each document is written as a file into <spool folder>/<printer name>/, named with a running
 * number and the document name. The spool folder is named by the environment variable PFM_SPOOL
 * (default: spool in the working folder). A call fails (returns 0) when it cannot write there.
 */
#include <dirent.h>
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>

typedef struct {
    char *pDocName;
    char *pOutputFile;
    char *pDatatype;
} DOC_INFO_1A;

typedef struct {
    char folder[4096];
    FILE *document;
} PRINTER;

static int make_folder(const char *path)
{
    return mkdir(path, 0777) == 0 || errno == EEXIST;
}

/* One more than the highest number that starts a file name in the folder. */
static int next_number(const char *folder)
{
    DIR *dir = opendir(folder);
    struct dirent *entry;
    int highest = 0;

    if (!dir)
        return 1;
    while ((entry = readdir(dir)) != NULL) {
        int number = atoi(entry->d_name);
        if (number > highest)
            highest = number;
    }
    closedir(dir);
    return highest + 1;
}

int OpenPrinterA(const char *name, PRINTER **printer, void *defaults)
{
    const char *spool = getenv("PFM_SPOOL");
    PRINTER *p;

    (void)defaults;
    if (!name || !*name || strchr(name, '/'))
        return 0;
    if (!spool || !*spool)
        spool = "spool";
    p = calloc(1, sizeof *p);
    if (!p)
        return 0;
    snprintf(p->folder, sizeof p->folder, "%s/%s", spool, name);
    if (!make_folder(spool) || !make_folder(p->folder)) {
        free(p);
        return 0;
    }
    *printer = p;
    return 1;
}

/* Answers the job number, or 0 when the document cannot be written. */
int StartDocPrinterA(PRINTER *p, int level, DOC_INFO_1A *info)
{
    const char *name = info && info->pDocName && *info->pDocName ? info->pDocName : "document";
    char path[8192];
    int number;

    (void)level;
    if (!p || p->document || strchr(name, '/'))
        return 0;
    for (number = next_number(p->folder); number < 1000000; number++) {
        snprintf(path, sizeof path, "%s/%05d-%s", p->folder, number, name);
        p->document = fopen(path, "wbx");
        if (p->document)
            return number;
        if (errno != EEXIST)
            return 0;
    }
    return 0;
}

int StartPagePrinter(PRINTER *p)
{
    return p && p->document;
}

int WritePrinter(PRINTER *p, const void *data, int count, int *written)
{
    *written = 0;
    if (!p || !p->document || count < 0)
        return 0;
    *written = (int)fwrite(data, 1, (size_t)count, p->document);
    return *written == count;
}

int EndPagePrinter(PRINTER *p)
{
    return p && p->document;
}

int EndDocPrinter(PRINTER *p)
{
    int closed;

    if (!p || !p->document)
        return 0;
    closed = fclose(p->document) == 0;
    p->document = NULL;
    return closed;
}

int ClosePrinter(PRINTER *p)
{
    if (!p)
        return 0;
    if (p->document)
        fclose(p->document);
    free(p);
    return 1;
}
