/* Stand-in for Windows' winmm.dll and the sound device: mciSendStringA for the commands that
   sound.play sends ("close A", "open "file" alias A", "play A", "play A repeat",
   "setaudio A volume to N"). It keeps the aliases and the files that they name, refuses an alias
   that is already open, prints each command that it carries out on stderr and plays nothing. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <unistd.h>

#define MCIERR_INVALID_DEVICE_NAME 263
#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_FILE_NOT_FOUND 275
#define MCIERR_DUPLICATE_ALIAS 289

struct device { char alias[128]; char path[1024]; struct device *next; };
static struct device *devices;

static struct device **find(const char *alias)
{
    struct device **d;
    for (d = &devices; *d; d = &(*d)->next)
        if (strcasecmp((*d)->alias, alias) == 0)
            return d;
    return NULL;
}

int mciSendStringA(const char *command, char *returnString, unsigned returnLength, void *callback)
{
    char verb[32], alias[128], path[1024], *p;
    struct device *d, **link;

    if (sscanf(command, "%31s", verb) != 1)
        return MCIERR_UNRECOGNIZED_COMMAND;
    if (strcasecmp(verb, "open") == 0) {
        if (sscanf(command, "%*s \"%1023[^\"]\" alias %127s", path, alias) != 2)
            return MCIERR_UNRECOGNIZED_COMMAND;
        for (p = path; *p; p++)
            if (*p == '\\')
                *p = '/';
        if (find(alias))
            return MCIERR_DUPLICATE_ALIAS;
        if (access(path, R_OK) != 0)
            return MCIERR_FILE_NOT_FOUND;
        d = calloc(1, sizeof *d);
        strcpy(d->alias, alias);
        strcpy(d->path, path);
        d->next = devices;
        devices = d;
        fprintf(stderr, "mci: open %s alias %s\n", path, alias);
        return 0;
    }
    if (sscanf(command, "%*s %127s", alias) != 1)
        return MCIERR_UNRECOGNIZED_COMMAND;
    if (!(link = find(alias)))
        return MCIERR_INVALID_DEVICE_NAME;
    d = *link;
    if (strcasecmp(verb, "close") == 0) {
        fprintf(stderr, "mci: close %s\n", alias);
        *link = d->next;
        free(d);
        return 0;
    }
    if (strcasecmp(verb, "play") != 0 && strcasecmp(verb, "setaudio") != 0)
        return MCIERR_UNRECOGNIZED_COMMAND;
    fprintf(stderr, "mci: %s (%s)\n", command, d->path);
    return 0;
}
