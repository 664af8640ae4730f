/* Stand-in for the Woosim printer driver (Porti_IrDA.dll), a device that can't be had here: the
   functions FrmFix calls. SaveSpool adds text to a spool in memory; PrintSpool writes the spool
   to Woosim_print.txt in the program's folder instead of the printer. Build:
   gcc -shared -fPIC -o Porti_IrDA.dll Porti.c */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <libgen.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static char *spool = NULL;
static size_t spool_len = 0;
static int opened = 0;

int InitPrinter(const char *port_name, int baud_rate, int protocol)
{
    opened = 1;
    return 1;
}

int ControlCommand(const unsigned char *cmd, int length)
{
    return opened ? length : 0;
}

int SaveSpool(const char *data, int font_value, int emphasis)
{
    size_t n = data ? strlen(data) : 0;
    char *grown = realloc(spool, spool_len + n + 1);

    if (grown == NULL)
        return 0;
    spool = grown;
    memcpy(spool + spool_len, data, n);
    spool_len += n;
    spool[spool_len] = '\0';
    return (int)n;
}

int PrintSpool(int delete_spool)
{
    Dl_info info;
    char folder[4096], path[4200];
    FILE *out;
    int written;

    if (!opened || !dladdr((void *)PrintSpool, &info))
        return 0;
    strncpy(folder, info.dli_fname, sizeof folder - 1);
    folder[sizeof folder - 1] = '\0';
    snprintf(path, sizeof path, "%s/Woosim_print.txt", dirname(folder));
    out = fopen(path, "wb");
    if (out == NULL)
        return 0;
    written = (int)fwrite(spool ? spool : "", 1, spool_len, out);
    fclose(out);
    if (delete_spool) {
        free(spool);
        spool = NULL;
        spool_len = 0;
    }
    return written;
}

int ClosePrinter(void)
{
    int was_open = opened;

    opened = 0;
    return was_open;
}
