/* Stand-in for TS_LF_SDK.DLL, the LF tag reader's Windows SDK (declared in
   002_LanreTec/src/TsLfSdk.vb). It exports only the TSLF_ functions that TagCounter calls.
   It offers one reader, TSLF_READER_NAME, and holds one tag: the tag's memory is the file named
   by the environment variable TSLF_TAG_FILE, read and written as 4-byte blocks (block n is the
   file's bytes 4n..4n+3; block 0 is the tag's identity and cannot be written). No file (or one
   shorter than a block) means no tag in range; a block beyond the file's end is not on the tag.
   Answers: the index (1) from TSLF_Open, a count from the list, UID, Read and Write calls, 0 from
   Close and SetIO; a negative code on failure:
   -1 index not open, -2 no tag, -3 block not on the tag, -4 block 0 is read-only,
   -5 buffer too small, -6 no such reader. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <stdint.h>

#define TSLF_READER_NAME "TSLF1"

static int32_t is_open;  /* the reader's one index (1) is open */

static FILE *open_tag(const char *mode)
{
    const char *path = getenv("TSLF_TAG_FILE");
    return path ? fopen(path, mode) : NULL;
}

/* Copies count bytes at offset from the tag into buf; returns count or a negative code. */
static int32_t tag_read(long offset, unsigned char *buf, int32_t count)
{
    FILE *f = open_tag("rb");
    size_t got = 0;
    if (!f) return -2;
    if (fseek(f, offset, SEEK_SET) == 0) got = fread(buf, 1, (size_t)count, f);
    fclose(f);
    if ((int32_t)got < count) return offset == 0 ? -2 : -3;
    return count;
}

int32_t TSLF_GetCOMDeviceNames(unsigned char *strList, int32_t count)
{
    size_t n = strlen(TSLF_READER_NAME);
    if (count < (int32_t)n + 2) return -5;
    memcpy(strList, TSLF_READER_NAME, n + 1);  /* name, its zero, then the list's closing zero */
    strList[n + 1] = 0;
    return 1;
}

int32_t TSLF_Open(const unsigned char *DeviceName, int32_t baud, int32_t Handshake, int32_t timeout)
{
    if (strcmp((const char *)DeviceName, TSLF_READER_NAME) != 0) return -6;
    is_open = 1;
    return 1;
}

int32_t TSLF_Close(int32_t Index)
{
    if (Index != 1 || !is_open) return -1;
    is_open = 0;
    return 0;
}

int32_t TSLF_SetIO(int32_t Index, int32_t Adr, int32_t dIO)
{
    return (Index == 1 && is_open) ? 0 : -1;  /* the outputs drive nothing here */
}

int32_t TSLF_UID_Request(int32_t Index, int32_t mode, unsigned char *theUID, int32_t theLength)
{
    if (Index != 1 || !is_open) return -1;
    if (theLength < 4) return -5;
    return tag_read(0, theUID, 4);
}

/* Adr is the first block; Length bytes, a whole number of blocks. */
int32_t TSLF_Read(int32_t Index, int32_t Adr, int32_t Mode, unsigned char *bList, int32_t listLength)
{
    if (Index != 1 || !is_open) return -1;
    if (Adr < 0 || listLength % 4 != 0) return -3;
    return tag_read(4L * Adr, bList, listLength);
}

int32_t TSLF_Write(int32_t Index, int32_t Adr, int32_t Mode, const unsigned char *Data, int32_t Length, int32_t bList)
{
    unsigned char probe[4];
    FILE *f;
    int32_t r;
    if (Index != 1 || !is_open) return -1;
    if (Adr == 0) return -4;
    if (Adr < 0 || Length <= 0 || Length % 4 != 0) return -3;
    r = tag_read(4L * Adr + Length - 4, probe, 4);  /* the last block must be on the tag */
    if (r < 0) return r;
    f = open_tag("r+b");
    if (!f) return -2;
    r = (fseek(f, 4L * Adr, SEEK_SET) == 0 && fwrite(Data, 1, (size_t)Length, f) == (size_t)Length) ? Length : -3;
    fclose(f);
    return r;
}
