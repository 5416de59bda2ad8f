/* Stand-in for the label printer's Ezttnt.dll (openport, sendcommand, closeport, isready).
   Built as libEzttnt.so. Instead of a printer port it appends each command sent, one a line,
   to the file named by EZTTNT_OUTPUT (default: ezttnt.txt in the working directory). */
#include <stdio.h>
#include <stdlib.h>

static FILE *port;

void openport(const char *no)
{
    const char *name = getenv("EZTTNT_OUTPUT");
    (void)no;
    if (port)
        fclose(port);
    port = fopen(name && *name ? name : "ezttnt.txt", "a");
}

void sendcommand(const char *command)
{
    if (port) {
        fprintf(port, "%s\n", command);
        fflush(port);
    }
}

void closeport(void)
{
    if (port)
        fclose(port);
    port = NULL;
}

int isready(void)
{
    return port ? 1 : 0;
}
