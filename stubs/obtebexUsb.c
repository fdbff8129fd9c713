/* Stand-in for the board's native library (obtebexUsb.dll), which drives the eight-relay USB
   board and can't be had here. The board is the file named by the environment variable
   OBTEBEX_BOARD: plugged in while that file exists. SetState makes the state byte the file's
   whole content. Boolean results are 4-byte ints, as the Declares in src/ObtebexUsb.vb marshal them. */
#include <stdio.h>
#include <stdlib.h>
#include <unistd.h>

static int connected;

static int plugged(void)
{
    const char *board = getenv("OBTEBEX_BOARD");
    return board != NULL && access(board, F_OK) == 0;
}

int kemousb_Connect(void)
{
    connected = plugged();
    return connected;
}

int kemousb_Connected(void)
{
    return connected;
}

void kemousb_Disconnect(void)
{
    connected = 0;
}

int kemousb_SetState(unsigned char state)
{
    FILE *file;
    if (!connected || !plugged() || (file = fopen(getenv("OBTEBEX_BOARD"), "wb")) == NULL)
        return 0;
    fputc(state, file);
    return fclose(file) == 0;
}
