/* Stand-in for CG4EssentialsApi.dll, the driver API of the CSD200 fingerprint scanner, which
 * can't be had. It acts as one connected, initialised CSD200: a capture delivers an 8-bit
 * 320x480 image, bottom-up as the device sends it, read from the raw or binary PGM file named
 * by CG4_IMAGE (its last 320*480 bytes), or else a ring pattern. Only the 13 functions DorlaZo
 * calls are here; the callbacks are the device-connected and result-image ones. */
#include <math.h>
#include <pthread.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

#define W 320
#define H 480
#define STR_LEN 128

typedef struct { int nDevConnected, bCS500i, bCS500e, bCSD450, bCSD330, bCSD200, bCS500p, bCS1000p, bCSD100, bCSD450k, bCS1000e; } ScannerExist;
typedef struct { int bIsInitialized, bIsCapturing, bIsCaptureAbort, bAutoCapture, bAutoContrast, bStartPreview, bIsCaptureOK, bIsStartRolling, nErrorCode; } RunningInfo;
typedef struct { int nResolution; char szMaker[STR_LEN], szModel[STR_LEN], szInterfaceType[STR_LEN], szSerial[STR_LEN], szVer[STR_LEN], szManDate[STR_LEN], szServDate[STR_LEN]; } PropertyInfo;
typedef struct { unsigned char *Buffer; unsigned Width, Height; double ResolutionX, ResolutionY, FrameTime; int Pitch; unsigned char BitsPerPixel; int Format; int IsFinal; } ImageData;
typedef void (*ConnectedCallback)(void *context, int isExist);
typedef void (*ResultCallback)(void *context, int imageStatus, ImageData image, int imageType, int detectedObjects);

static int initialized, capturing, imageType;
static ResultCallback resultCallback;
static void *resultContext;
static unsigned char frame[W * H];

int CG4_Main_GetConnectedScanner(ScannerExist *s) { memset(s, 0, sizeof *s); s->nDevConnected = 1; s->bCSD200 = 1; return 0; }
int CG4_Main_Initialize(int scannerType) { initialized = 1; return 0; }
int CG4_Main_DeInitialize(void) { initialized = 0; capturing = 0; return 0; }
int CG4_Controls_SetLEDs(int ledType, int ledValue) { return 0; }
int CG4_Controls_Beeper(int beepMode) { return 0; }
int CG4_Capture_Calibration(void) { return 0; }
int CG4_Capture_Abort(void) { capturing = 0; return 0; }

int CG4_Main_GetRunningInfo(RunningInfo *info)
{
    memset(info, 0, sizeof *info);
    info->bIsInitialized = initialized;
    info->bIsCapturing = capturing;
    return 0;
}

int CG4_Main_GetDeviceInfo(PropertyInfo *p)
{
    memset(p, 0, sizeof *p);
    p->nResolution = 500;
    strcpy(p->szMaker, "Stand-in");
    strcpy(p->szModel, "CSD200");
    strcpy(p->szInterfaceType, "USB");
    strcpy(p->szSerial, "CSD200-0001");
    strcpy(p->szVer, "1.0");
    return 0;
}

int CG4_Capture_RegisterCallbackDeviceIsConnected(ConnectedCallback callback, void *context)
{
    if (callback) callback(context, 1);
    return 0;
}

int CG4_Capture_RegisterCallbackResultImage(ResultCallback callback, void *context)
{
    resultCallback = callback;
    resultContext = context;
    return 0;
}

int CG4_Capture_SetMode(int type, int resolution, int autoCapture, int autoContrast, long *width, long *height, long *resX, long *resY)
{
    imageType = type;
    *width = W; *height = H; *resX = 500; *resY = 500;
    return 0;
}

static void load_frame(void)
{
    unsigned char top[W * H];
    const char *name = getenv("CG4_IMAGE");
    FILE *f = name ? fopen(name, "rb") : NULL;
    int ok = 0;
    if (f) {
        if (fseek(f, -(long)sizeof top, SEEK_END) == 0 && fread(top, 1, sizeof top, f) == sizeof top) ok = 1;
        fclose(f);
    }
    if (!ok)
        for (int y = 0; y < H; y++)
            for (int x = 0; x < W; x++)
                top[y * W + x] = (unsigned char)(128 + 100 * sin(hypot(x - W / 2, y - H / 2) / 2.0));
    for (int y = 0; y < H; y++) memcpy(frame + (H - 1 - y) * W, top + y * W, W);
}

static void *deliver(void *unused)
{
    usleep(200000);
    if (!capturing || !resultCallback) return NULL;
    load_frame();
    ImageData image = { frame, W, H, 500, 500, 0, W, 8, 0, 1 };
    capturing = 0;
    resultCallback(resultContext, 0, image, imageType, 1);
    return NULL;
}

int CG4_Capture_Start(int numberOfObjects, int autoAcquireResultImage)
{
    pthread_t thread;
    if (!initialized) return -1;
    capturing = 1;
    if (pthread_create(&thread, NULL, deliver, NULL) != 0) return -7;
    pthread_detach(thread);
    return 0;
}
