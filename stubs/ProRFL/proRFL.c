/* Stand-in for proRFL.Dll, the USB encoder of the PROUSB card locks, which can't be had. It acts
 * as an encoder with one card on it; the card's data is kept in the file named by PRORFL_CARD
 * (else proRFL.card in the working directory), so a card written by one call or run is read by
 * the next. The card data is a string of hex digits but for the lock no:
 *   1-6 "551501", 7-8 card type (00 blank, 01 guest, 02 limit), 9-10 hotel id / 65536,
 *   11-14 hotel id mod 16384, 15-18 card no, 19-20 dai, 21-22 llock, 23-24 pdoors,
 *   25-30 lock no (as given, right-aligned), 31-40 begin time, 41-50 end time (yyMMddHHmm).
 * A card never written is a blank card of hotel 1. Only the 12 functions ModuleCardLockPROUSB
 * declares are here; a string argument is the caller's buffer, filled up to its length. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define CARD_LEN 50

static const char *card_file(void)
{
    const char *name = getenv("PRORFL_CARD");
    return name && *name ? name : "proRFL.card";
}

static void put(char *buf, const char *text)
{
    size_t room = strlen(buf), n = strlen(text);
    memcpy(buf, text, n < room ? n : room);
}

static void field(char *dst, const char *src, size_t len, char fill)
{
    size_t n = strlen(src);
    while (n > 0 && src[n - 1] == ' ') n--;
    memset(dst, fill, len);
    if (n > len) n = len;
    memcpy(dst + len - n, src, n);
    dst[len] = 0;
}

static int write_card(const char *card, char *cardHexStr)
{
    FILE *f = fopen(card_file(), "w");
    if (!f) return 2;
    fputs(card, f);
    fclose(f);
    put(cardHexStr, card);
    return 0;
}

static int header(char *card, int type, int hotel)
{
    return sprintf(card, "551501%02X%02X%04X", type, (hotel / 65536) & 0xFF, hotel % 16384);
}

static int valid(const char *data, int hotel)
{
    char head[16];
    header(head, 0, hotel);
    return strlen(data) >= CARD_LEN && strncmp(data, head, 6) == 0 && strncmp(data + 8, head + 8, 6) == 0;
}

int GetDLLVersion(char *sDllVer) { put(sDllVer, "proRFL stand-in 1.0"); return 0; }
int initializeUSB(unsigned char fUSB) { return 0; }
int Buzzer(unsigned char fUSB, int t) { return 0; }

static void blank(char *card, int hotel)
{
    int n = header(card, 0, hotel);
    memset(card + n, '0', CARD_LEN - n);
    card[CARD_LEN] = 0;
}

int ReadCard(unsigned char fUSB, char *buffer)
{
    char card[CARD_LEN + 1];
    FILE *f = fopen(card_file(), "r");
    if (!f || !fgets(card, sizeof card, f)) blank(card, 1);
    if (f) fclose(f);
    put(buffer, card);
    return 0;
}

int GuestCard(unsigned char fUSB, int dlsCoID, int cardNo, int dai, int llock, int pdoors,
              char *bTime, char *eTime, char *lockNo, char *cardHexStr)
{
    char card[64], lock[7], b[11], e[11];
    int n = header(card, 1, dlsCoID);
    field(lock, lockNo, 6, ' '); field(b, bTime, 10, '0'); field(e, eTime, 10, '0');
    sprintf(card + n, "%04X%02X%02X%02X%s%s%s", cardNo & 0xFFFF, dai & 0xFF, llock & 0xFF, pdoors & 0xFF, lock, b, e);
    return write_card(card, cardHexStr);
}

int LimitCard(unsigned char fUSB, int dlsCoID, int cardNo, int dai, char *bTime, char *lCardNo, char *cardHexStr)
{
    char card[64], lock[7], b[11];
    int n = header(card, 2, dlsCoID);
    field(lock, lCardNo, 6, ' '); field(b, bTime, 10, '0');
    sprintf(card + n, "%04X%02X0000%s%s0000000000", cardNo & 0xFFFF, dai & 0xFF, lock, b);
    return write_card(card, cardHexStr);
}

int CardErase(unsigned char fUSB, int dlsCoID, char *cardHexStr)
{
    char card[CARD_LEN + 1];
    blank(card, dlsCoID);
    return write_card(card, cardHexStr);
}

int hex_a(char *hex, char *a, int length)
{
    unsigned v;
    for (int i = 0; i < length; i++) {
        if (sscanf(hex + 2 * i, "%2x", &v) != 1) return 1;
        a[i] = (char)v;
    }
    return 0;
}

int a_hex(char *a, char *hex, int length)
{
    for (int i = 0; i < length; i++) sprintf(hex + 2 * i, "%02X", (unsigned char)a[i]);
    return 0;
}

int GetCardTypeByCardDataStr(char *cardDataStr, char *cardType)
{
    char type[3] = { cardDataStr[6], cardDataStr[7], 0 };
    if (strncmp(cardDataStr, "551501", 6) != 0) return 1;
    put(cardType, type);
    return 0;
}

int GetGuestLockNoByCardDataStr(int dlsCoID, char *cardDataStr, char *lockNo)
{
    char lock[7];
    if (!valid(cardDataStr, dlsCoID)) return 1;
    memcpy(lock, cardDataStr + 24, 6);
    lock[6] = 0;
    put(lockNo, lock);
    return 0;
}

int GetGuestETimeByCardDataStr(int dlsCoID, char *cardDataStr, char *eTime)
{
    char e[11];
    if (!valid(cardDataStr, dlsCoID)) return 1;
    memcpy(e, cardDataStr + 40, 10);
    e[10] = 0;
    put(eTime, e);
    return 0;
}
