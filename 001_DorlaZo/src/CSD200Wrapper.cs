#pragma warning disable 1591

using System;
using System.Runtime.InteropServices;


namespace DorlaZo
{
    /// <summary>
    /// Wrapper class for the CG4 Essentials API.  
    /// </summary>
    public class CSD200Wrapper
    {
        #region "Basic API methods - CSD200"

        #region "Defines, Constants and Enum for CSD200"

        /// @cond
        private const int CG4_MAX_STR_LEN = 128;
        /// <summary>
        /// Ten is the most scanners the multi-scanner calls handle at once, so a device index runs
        /// from 0 to 9. The scannerType array in CG4MScannerExist is sized with this constant, which
        /// must match the native layout; otherwise the native call will write past the array or
        /// leave entries unfilled.
        /// </summary>
        private const int CG4_MAX_DEVICE_NUM = 10;
        /// @endcond

        /// <summary>
        /// Return Codes for CG4 API Functions
        /// </summary>
        public enum ReturnCodes
        {
            /// Success Status

            /// <summary>
            /// value is 0
            /// </summary>
            CG4_STATUS_OK = 0,

            /// <summary>
            /// the success code, same as CG4_STATUS_OK
            /// </summary>
            OPERATION_SUCCESS = 0,
            
            /// @cond
            CG4_GENERIC_ERR = 0,
            
            /// Warning Return Codes (-1 and above)
            /// The CG API has some start up function provided and clients might meet some single error conditions which are tolerable.  For example,
            /// the device is insert when running CG4_Main_Initialize function, and it can be work perfect without any problem. But if the device when is
            /// unplug after the CG4_Main_Initialize function, the device still works nice and the last capture image returns success because of the image
            /// is captured in the memory. however in this condition, the CG Engine will generate a warning code CG4_ERR_DEVICE_IO, and clients
            /// can neglect this warning and correct the following actions. or the clients can handle the warning that one more CG4_Main_Initialize function.
            /// 
            /// some functions may return the warning code CG4_ERR_DEVICE_INSUFFICIENT_MEMORY, because of certain device-busy status, 
            /// if if this warning codes happen, the clients can neglect this warning by the same to the continue actions without any concern in general case.
            /// 
            /// for the headless design, in the callback function, may be there are one or more previous picture not read complete yet and the current 
            /// request can return the CG4_ERR_DEVICE_BUSY warning code, so the clients need to check both the latest system status and the warning code if
            /// this case happens. If the device is running correctly with the latest status info, the worning needs to be ignored by the clients.
            /// 
            CG4_ERR_INVALID_PARAM_VALUE = -1,
            /// memory alloc failed
            CG4_ERR_MEM_ALLOC = -2,
            /// feature is not supported
            CG4_ERR_NOT_SUPPORTED = -3,
            /// API unable to open file
            CG4_ERR_FILE_OPEN = -4,
            /// API unable to read file
            CG4_ERR_FILE_READ = -5,
            /// API unable to resume the thread
            CG4_ERR_THREAD_RESUME_ERR = -6,
            /// API unable to create the thread
            CG4_ERR_THREAD_CREATE_ERR = -7,
            /// API unable to create the event handle
            CG4_ERR_EVENT_CREATE_ERR= -8,
            /// Log level is lower than the warning log
            CG4_ERR_LOG_LEVEL_LOW = -9,
            /// Log directory is not exist
            CG4_ERR_LOG_DIRECTORY_IS_NO_EXIST = -10,
            /// failed to create the directory
            CG4_ERR_DIRECTORY_CREATE = -11,
            /// write data to file failed
            CG4_ERR_FILE_WRITE = -12,
            /// Device return codes (-600 and above) //600
            CG4_DEVICE_ERR = -600,
            /// device IO error
            CG4_ERR_DEVICE_IO = -600,
            /// command failed
            CG4_ERR_COMMAND_FAILED = -601,
            /// command timed out, maybe caused by UBS unplugged
            CG4_ERR_COMMAND_TIMEOUT = -602,
            /// no device connected
            CG4_ERR_NO_DEVICE = -603,
            
            /// PID and VID of scanner and input device are not matched.
            CG4_ERR_NO_MATCHING_DEVICE = -604,
            /// scanner is busy
            CG4_ERR_DEVICE_ACTIVE = -605,
            /// scanner has not been correctly initialized
            CG4_ERR_NOT_INITIALIZED = -606,
            /// scanner has been correctly initialized
            CG4_ERR_IS_INITIALIZED = -607,
            /// scanner is busy
            CG4_ERR_DEVICE_BUSY = -608,
            /// feature not supported by hardware
            CG4_ERR_NO_HARDWARE_SUPPORT = -609,
            /// scanner read parameters failed
            CG4_ERR_DEVICE_READ_PARAM = -610,
            /// write parameters failed
            CG4_ERR_DEVICE_WRITE_PARAM = -611,
            /// invalid parameter detected when send command to the scanner
            CG4_ERR_DEVICE_INVALID_PARAM = -612,
            /// insufficient memory
            CG4_ERR_DEVICE_INSUFFICIENT_MEMORY = -613,
            /// capture mode is in wrong scan mode, preview mode or capture mode
            CG4_ERR_DEVICE_WRONG_OPERATION_MODE = -614,
            /// scanner is during capture operation
            CG4_ERR_IS_CAPTUREING = -615,
            /// feature is not supported 
            CG4_ERR_DEVICE_NO_SUPPORT = -616,
            /// api exceed the max allowed device number
            CG4_ERR_DEVICE_EXCEED_MAX = -617,
            /// handle is invalid of one scanner
            CG4_ERR_HANDLE_INVALID = -618,
            /// device index and the device handle is not match
            CG4_ERR_HANDLE_NOT_MATCH = -619,
            /// auto capture area is invalid
            CG4_ERR_AUTO_CAP_AREA_INFO = -620,
            /// scanner is not running
            CG4_ERR_NOT_CAPTURING = -621,
            /// palm is moving during capture
            CG4_ERR_CAPTURE_PALMMOVING = -622,
            /// start or stop control stream failed
            CG4_ERR_CONTROL_STREAM = -623,
            /// setup still stream information failed
            CG4_ERR_STILL_INFORMATION_SET = -624,
            /// config or start or stop stream failed
            CG4_ERR_STUFF_AND_RUN_STREAM = -625,
            /// setup preset-preview-mode information failed
            CG4_ERR_SET_VIDEO_PROP = -626,
            /// set exposure failed
            CG4_ERR_SET_EXPOSURE_FAILED = -627,
            /// Setup DiEnumDeviceInfo Enum Failed
            CG4_ERR_SETUP_DI_ENUM_DEVICE_INFO = -628,
            /// The device's USB version isn't 3.0
            CG4_ERR_USB_VERSION_NO_SUPPORT = -629,
            /// Mosaic return codes (-800 and above)
            CG4_MOSAIC_ERR = -800,
            /// Invalid Input parameters
            CG4_ERR_MOSAIC_InvalidInputParameters = -801,
            /// Invalid Input parameters 1
            CG4_ERR_MOSAIC_InvalidInputParameters1 = -802,
            /// Invalid Input parameters 2
            CG4_ERR_MOSAIC_InvalidInputParameters2 = -803,
            /// Invalid Input parameters 3
            CG4_ERR_MOSAIC_InvalidInputParameters3 = -804,
            /// Invalid Input parameters 4
            CG4_ERR_MOSAIC_InvalidInputParameters4 = -805,
            /// Invalid Input parameters 5
            CG4_ERR_MOSAIC_InvalidInputParameters5 = -806,
            /// Invalid Input parameters 6
            CG4_ERR_MOSAIC_InvalidInputParameters6 = -807,
            /// Invalid Input parameters 7
            CG4_ERR_MOSAIC_InvalidInputParameters7 = -808,
            /// Invalid Input parameters 8
            CG4_ERR_MOSAIC_InvalidInputParameters8 = -809,
            /// Invalid Input parameters 9
            CG4_ERR_MOSAIC_InvalidInputParameters9 = -810,
            /// Invalid Input pointer
            CG4_ERR_MOSAIC_InvalidInputPointer = -811,
            /// Cannot allocate memory
            CG4_ERR_MOSAIC_CannotAllocateMemory = -812,
            /// Cannot Open file
            CG4_ERR_MOSAIC_CannotOpenFile = -813,
            /// Cannot open image file
            CG4_ERR_MOSAIC_CannotOpenImageFile = -814,
            /// Cannot read image data
            CG4_ERR_MOSAIC_CannotReadImageData = -815,
            /// Cannot open capture device
            CG4_ERR_MOSAIC_CannotOpenCaptureDevice = -816,
            /// Dirty sensor window
            CG4_ERR_MOSAIC_DirtySensorWindow = -817,
            /// Low contrast
            CG4_ERR_MOSAIC_LowContrast = -818,
            /// Low exposure
            CG4_ERR_MOSAIC_LowExplosure = -819,
            /// Low brightness
            CG4_ERR_MOSAIC_LowBrightness = -820,
            /// Too white
            CG4_ERR_MOSAIC_TooWhite = -821,
            /// Too dark
            CG4_ERR_MOSAIC_TooDark = -822,
            /// Too small dynamic range
            CG4_ERR_MOSAIC_SmallDynamicRange = -823,
            /// Small var
            CG4_ERR_MOSAIC_SmallVar = -824,
            /// Too fast
            CG4_ERR_MOSAIC_TooFast = -825,
            /// Too slow
            CG4_ERR_MOSAIC_TooSlow = -826,
            /// Roll back
            CG4_ERR_MOSAIC_RollBack = -827,
            /// Sliding
            CG4_ERR_MOSAIC_Sliding = -828,
            /// Mosaic dignature image fg too small
            CG4_ERR_MOSAIC_MosaickedImageForeGoundTooSmall = -829,
            /// Width of the the mosaic signature image too small
            CG4_ERR_MOSAIC_MosaickedForeGoundWidthTooSmall = -830,
            /// Height of the the mosaic signature image too small
            CG4_ERR_MOSAIC_MosaickedForeGoundHeightTooSmall = -831,
            /// Width of the the mosaic signature image too small & early abort
            CG4_ERR_MOSAIC_MosaickedForeGoundWidthTooSmallEarlyAbort = -832,
            /// Mosaicked image center too low
            CG4_ERR_MOSAIC_MosaickedImageCenterTooLow = -833,
            /// Mosaicked image center too high
            CG4_ERR_MOSAIC_MosaickedImageCenterTooHigh = -834,
            /// Mosaicked image quality too low
            CG4_ERR_MOSAIC_MosaickedImageQualityTooLow = -835,
            /// Dry finger
            CG4_ERR_MOSAIC_DryFinger = -836,
            /// Wet finger
            CG4_ERR_MOSAIC_WetFinger = -837,
            /// Dirty sensor window
            CG4_ERR_MOSAIC_DirtySensorWindow1 = -838,
            /// Finger is leaving
            CG4_ERR_MOSAIC_FingerIsLeaving = -839,
            /// Saturated
            CG4_ERR_MOSAIC_Saturated = -840,
            /// Too many detected lines
            CG4_ERR_MOSAIC_TooManyDefectedLines = -841,
            /// @endcond
        }


        /// <summary>
        /// Scanner Types
        /// </summary>
        public enum CG4ScannerType
        {
            /**< CS Scanner */
            
            /// one finger scanner
            CG4_SCANNER_ONE_FINGER = 300,
            /// value is 301
            CG4_SCANNER_CSD301 = 301,
            /// value is 302
            CG4_SCANNER_CSD330 = 302,
            /// value is 303
            CG4_SCANNER_CSD200 = 303,
            /// value is 304
            CG4_SCANNER_CSD100 = 304,
            /// value is 305
            CG4_SCANNER_CSD301L = 305,
            /// value is 306
            CG4_SCANNER_CSD301B = 306,
            /// two finger scanner
            CG4_SCANNER_TWO_FINGER = 400,
            /// value is 401
            CG4_SCANNER_CSD450 = 401,
            /// value is 402
            CG4_SCANNER_CSD450K = 402,
            /// four finger scanner
            CG4_SCANNER_FOUR_FINGER = 500,
            /// value is 501
            CG4_SCANNER_CS500I = 501,
            /// value is 502
            CG4_SCANNER_CS500E = 502,
            /// value is 503
            CG4_SCANNER_CS1000E = 503,
            /// palm scanner
            CG4_SCANNER_PALM = 600,
            /// value is 601
            CG4_SCANNER_CS500P = 601,
            /// value is 602
            CG4_SCANNER_CS1000P = 602,
            /// pending scanner
            CG4_SCANNER_PENDING = 800,
            /// value is 801
            CG4_SCANNER_CS801B = 801,
            /// value is -1
            CG4_SCANNER_NULL = -1,
        }

        /// <summary>
        /// Image Types
        /// </summary>
        public enum CG4ImageType
        {
            /// single finger mode roll data
            CG4_ROLL_SINGLE_FINGER = 0,
            /// single finger mode flat data
            CG4_FLAT_SINGLE_FINGER = 1,
            /// Two finger: right four fingers,Four finger: right four fingers
            CG4_FLAT_RIGHT_FINGERS = 2,
            /// Two finger: left four fingers,Four finger: left four fingers
            CG4_FLAT_LEFT_FINGERS = 3,
            /// Two finger: right and left thumb
            CG4_FLAT_TWO_THUMBS = 4,
            /// Right thumb for roll mode
            CG4_ROLL_RIGHT_THUMB = 5,
            /// Left thumb for roll mode
            CG4_ROLL_LEFT_THUMB = 6,
            /// Palm right full palm print
            CG4_PALM_RIGHT_FULL = 7,
            /// Palm right writer's palm print
            CG4_PALM_RIGHT_WRITERS = 8,
            /// Palm right lower palm print
            CG4_PALM_RIGHT_LOWER = 9,
            /// Palm right upper palm print
            CG4_PALM_RIGHT_UPPER = 10,
            /// Palm left full palm print
            CG4_PALM_LEFT_FULL = 11,
            /// Palm left writer's palm print
            CG4_PALM_LEFT_WRITERS = 12,
            /// Palm left lower palm print
            CG4_PALM_LEFT_LOWER = 13,
            /// Palm left upper palm print
            CG4_PALM_LEFT_UPPER = 14,
            /// Right index for roll mode
            CG4_ROLL_RIGHT_INDEX = 15,
            /// Right middle for roll mode
            CG4_ROLL_RIGHT_MIDDLE = 16,
            /// Right ring for roll mode
            CG4_ROLL_RIGHT_RING = 17,
            /// Right small for roll mode
            CG4_ROLL_RIGHT_SMALL = 18,
            /// Left index for roll mode
            CG4_ROLL_LEFT_INDEX = 19,
            /// Left middle for roll mode
            CG4_ROLL_LEFT_MIDDLE = 20,
            /// Left ring for roll mode
            CG4_ROLL_LEFT_RING = 21,
            /// Left small for roll mode
            CG4_ROLL_LEFT_SMALL = 22,
            /// Right thumb for flat mode
            CG4_FLAT_RIGHT_THUMB = 23,
            /// Right index for flat mode
            CG4_FLAT_RIGHT_INDEX = 24,
            /// Right middle for flat mode
            CG4_FLAT_RIGHT_MIDDLE = 25,
            /// Right ring for flat mode
            CG4_FLAT_RIGHT_RING = 26,
            /// Right small for flat mode
            CG4_FLAT_RIGHT_SMALL = 27,
            /// Left thumb for flat mode
            CG4_FLAT_LEFT_THUMB = 28,
            /// Left index for flat mode
            CG4_FLAT_LEFT_INDEX = 29,
            /// Left middle for flat mode
            CG4_FLAT_LEFT_MIDDLE = 30,
            /// Left ring for flat mode
            CG4_FLAT_LEFT_RING = 31,
            /// Left small for flat mode
            CG4_FLAT_LEFT_SMALL = 32,
            /// Unknown type, No scan type
            CG4_TYPE_NONE = 33
        };

        /// <summary>
        /// Object Count States
        /// </summary>
        public enum CG4ObjectCountState
        {
            /// Object Count OK
            CG4_OBJECT_COUNT_OK = 0,
            /// Too many objects captured
            CG4_TOO_MANY_OBJECTS = 1,
            /// Too few objects captured
            CG4_TOO_FEW_OBJECTS = 2
        };

        /// <summary>
        /// Object Quality States
        /// </summary>
        public enum CG4ObjectQualityState
        {
            /// No Object in area
            CG4_OBJECT_NOT_PRESENT = 0,
            /// Image Quality is Good
            CG4_OBJECT_GOOD = 1,
            /// Image Quality is Too Light
            CG4_OBJECT_TOO_LIGHT = 2,
            /// Image Quality is To Dark
            CG4_OBJECT_TOO_DARK = 3,
            /// Image Captured is an Incorrect shape
            CG4_OBJECT_BAD_SHAPE = 4,
            /// Incorrect Placement of object in capture area
            CG4_OBJECT_POSITION_NOT_OK = 5,
            /// Object is too far Left in the capture area
            CG4_OBJECT_POSITION_TOO_LEFT = 6,
            /// Object is too far Right in the capture area
            CG4_OBJECT_POSITION_TOO_RIGHT = 7,
            /// Object Image Captured is Missing the core
            CG4_OBJECT_CORE_NOT_PRESENT = 8,
            /// Object tracking is not OK
            CG4_OBJECT_TRACKING_NOT_OK = 9
        };

        /// <summary>
        /// Image Resolutions
        /// </summary>
        public enum CG4ImageResolution
        {
            /// Resolution: 500 DPI
            CG4_IMAGE_RESOLUTION_500 = 500,
            /// Resolution: 1000 DPI
            CG4_IMAGE_RESOLUTION_1000 = 1000
        };

        /// <summary>
        /// Keypad Types
        /// </summary>
        public enum CG4KeypadType
        {
            /// Value: 0 is CS-ST011-C Keypad Type
            CG4_KEYPAD_C_KEYS = 0,
            /// Value: 1 is CS-ST011-D Keypad Type
            CG4_KEYPAD_D_KEYS = 1,
            /// No keypad available or connected
            CG4_KEYPAD_NONE = 2
        };

        /// <summary>
        /// LED Types
        /// </summary>
        public enum CG4LedType
        {
            /// finger led, value is 0
            CG4_LED_FINGER = 0,
            /// status led, value is 1
            CG4_LED_STATUS = 1,
            /// extend led, value is 2
            CG4_LED_EXTEND = 2,
            /// value is 3, no led information
            CG4_LED_NONE = 3
        }

        /// <summary>
        /// image type
        /// </summary>
        public enum ImageFormat : int
        {
            /// value is 0
            IMG_FORMAT_GRAY = 0,
            /// value is 1
            IMG_FORMAT_RGB24 = 1,
            /// value is 2
            IMG_FORMAT_RGB32 = 2
        }

        #endregion

        #region "Structures for CSD200"

        /// <summary>
        /// Scanner Exist Structure
        /// </summary>
        [Serializable]
        public struct CG4ScannerExist
        {
            /// <summary>
            /// Field indicates if a scanner is connected 
            /// </summary>
            public int nDevConnected;

            /// <summary>
            /// Field indicates CS500i is connected
            /// </summary>
            public bool bCS500i;      

            /// <summary>
            /// Field indicates CS500e is connected
            /// </summary>
            public bool bCS500e;

            /// <summary>
            /// Field indicates CSD450 is connected - 2 Finger - 1000 dpi
            /// </summary>
            public bool bCSD450;      

            /// <summary>
            /// Field indicates CSD330 is connected - 1 Finger - 1000 dpi
            /// </summary>
            public bool bCSD330;  

            /// <summary>
            /// Field indicates CSD200 is connected - 1 Finger - 500 dpi
            /// </summary>
            public bool bCSD200;      

            /// <summary>
            /// Field indicates CS500p is connected
            /// </summary>
            public bool bCS500p;

            /// <summary>
            /// Field indicates CS1000p is connected
            /// </summary>
            public bool bCS1000p;

            /// <summary>
            /// Field indicates CSD100 is connected
            /// </summary>
            public bool bCSD100;

            /// <summary>
            /// Field indicates CSD450k is connected
            /// </summary>
            public bool bCSD450k;

            /// <summary>
            /// Field indicates CS1000e is connected
            /// </summary>
            public bool bCS1000e;
        };

        /// <summary>
        /// Scanner Exist Structure for the Multi-Scanner feature
        /// </summary>
        [Serializable]
        public struct CG4MScannerExist
        {
            /// <summary>
            /// Field indicates the number of connected scanners
            /// </summary>
            public int nDevConnected;

            /// <summary>
            /// Field indicates CS500i
            /// </summary>
            public int nCS500i;

            /// <summary>
            /// Field indicates CS500e
            /// </summary>
            public int nCS500e;

            /// <summary>
            /// Field indicates CSD450
            /// </summary>
            public int nCSD450;

            /// <summary>
            /// Field indicates CSD330
            /// </summary>
            public int nCSD330;

            /// <summary>
            /// Field indicates CSD200
            /// </summary>
            public int nCSD200;

            /// <summary>
            /// Field indicates CS500p
            /// </summary>
            public int nCS500p;

            /// <summary>
            /// Field indicates CS1000p
            /// </summary>
            public int nCS1000p;  

            /// <summary>
            /// Field indicates CSD100
            /// </summary>
            public int nCSD100;

            /// <summary>
            /// Field indicates CSD450k
            /// </summary>
            public int nCSD450k;

            /// <summary>
            /// Field indicates CS1000e
            /// </summary>
            public int nCS1000e;

            /// <summary>
            /// Field indicates CSD301L
            /// </summary>
            public int nCSD301L;

            /// <summary>
            /// Field indicates CSD301B
            /// </summary>
            public int nCSD301B;

            /// <summary>
            /// scanner type for every device
            /// </summary>
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = CG4_MAX_DEVICE_NUM)]
            public CG4ScannerType[] scannerType;
        };

        /// <summary>
        /// Image Data structure.  Used to access Preview, Result, and Foot Switch image data.
        /// </summary>
        [Serializable]
        public struct ImageData {
            /// <summary>
            /// Buffer containing image data.
            /// </summary>
            public IntPtr Buffer;
            /// <summary>
            /// Image Width.
            /// </summary>
            public uint Width;
            /// <summary>
            /// Image Height.
            /// </summary>
            public uint Height;
            /// <summary>
            /// Image X Resolution.
            /// </summary>
            public double ResolutionX;
            /// <summary>
            /// Image Y Resolution.
            /// </summary>
            public double ResolutionY;
            /// <summary>
            /// Image iFrame time.
            /// </summary>
            public double FrameTime;
            /// <summary>
            /// Image pitch in bytes; It is the size of one image line alignt to 4 bytes.
            /// </summary>
            public int Pitch;
            /// <summary>
            /// Number of bits per pixel.
            /// </summary>
            public byte BitsPerPixel;
            /// <summary>
            /// Image format
            /// </summary>
            public ImageFormat Format;
            /// <summary>
            /// final result image or not; 1 -- is the final result image, 0 -- is not the final result image
            /// </summary>
            public bool IsFinal;
            /// <summary>
            /// ToString() override. Not used.
            /// </summary>
            /// <returns>string</returns>
            public override string ToString() {
                // For a struct, the base ValueType.ToString returns the type's full name. It does
                // not show Buffer, Width, Height or any other field, so logging an ImageData this
                // way will never show the frame's size or format.
                return base.ToString();
            }

        };

        /// <summary>
        /// Running Information structure.  ust be retrieved with the CG4_Main_GetRunningInfo Function
        /// </summary>
        [Serializable]
        public struct CG4RunningInfo { /**< API status data*/
            /// Indicated that device is avaible for Capture. True 1, False 0
            public bool bIsInitialized;
            /// Device is during capture. True 1, False 0
            public bool bIsCapturing;
            /// Device is in the adandom and has been abort. True 1, False 0
            public bool bIsCaptureAbort;
            /// Indicated that device is during auto-Capture mode. True 1, False 0
            public bool bAutoCapture;
            /// Device is in the auto-contrast mode. True 1, False 0
            public bool bAutoContrast;
            /// Scanner is in the preview mode. True 1, False 0
            public bool bStartPreview;
            /// indicated that CaptureOk has been called when device is in the roll capture mode. True 1, False 0
            public bool bIsCaptureOK;
            /// indicated that start rolling has been called when device is in the roll capture mode. True 1, False 0
            public bool bIsStartRolling;
            /// Indicates the error code if the scanner shutdown unexpectedly.
            public int nErrorCode;
        };
        

        /// <summary>
        /// API Version structure.  This is used with the CG4_Main_GetAPIVersion Function
        /// </summary>
        [Serializable]
        public struct CG4ApiVersion
        {
            /// Product name. e.g CG40200 Vx.x.x.x
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = CG4_MAX_STR_LEN)]
            public char[] Product;
            /// SDk Version Major.Minor.Build.Interl
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = CG4_MAX_STR_LEN)]
            public char[] SdkVer;
            /// Internal Mosaic Version
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = CG4_MAX_STR_LEN)]
            public char[] MosaicVer;
        };

        /// <summary>
        /// Device Property structure.  This is used with the CG4_Main_GetDeviceInfo Function, and CG4_M_Main_GetDeviceInfo Function
        /// </summary>
        [Serializable]
        public struct CG4PropertyInfo
        {
            /// Resolution of scanner: 500 and 1000
            public int      nResolution;
            /// Manufacturer ID - Zero terminated string.
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = CG4_MAX_STR_LEN)]
            public char[]   szMaker;  
            /// Model number of the scanner including revision
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = CG4_MAX_STR_LEN)]
            public char[]   szModel;  
            /// Communication Interface supported by the scanner ("USB" or "USB3"). 
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = CG4_MAX_STR_LEN)]
            public char[]   szInterfaceType; 
            /// Serial number of the scanner
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = CG4_MAX_STR_LEN)]
            public char[]   szSerial; 
            /// Firmware revision of the scanner
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = CG4_MAX_STR_LEN)]
            public char[]   szVer;    
            /// Device manufacture year-month-day
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = CG4_MAX_STR_LEN)]
            public char[]   szManDate; 
            /// Device service date
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = CG4_MAX_STR_LEN)]
            public char[]   szServDate; 
        };

        /// <summary>
        /// AutoCapInfo Structure. 
        /// </summary>
        [Serializable]
        public struct CG4AutoCapInfo
        {
            /// Defines the resolution that has been used for auto capture detection: 0:500dpi, 1: 1000dpi
            public int      nLiveRes;  
            
            /// grey value baseline for auto capture
            public int      nAutoCap_GreyLevel;
            /// Minimum square estate
            public double   dAutoCap_SquarePecent;
            /// Minimum quality estate
            public int      nAutoCap_Qua;
            /// No moving frames for auto capture
            public int      nAutoCap_NoMoveFrames;

            /// The maximum tolerant X displacement
            public int      nAutoCap_MaxDevCentX;
            /// The maximum tolerant Y displacement
            public int      nAutoCap_MaxDevCentY;
            /// The maximum tolerant grey value variance
            public int      nAutoCap_MaxDevGrey;
            /// The maximum tolerant square estate variance
            public int      nAutoCap_MaxDevSquare;
         };

        /// <summary>
        /// Callback Preview image types
        /// </summary>


        /// <summary>
        /// delegate for the preview image callback function
        /// </summary>
        /// <param name="Context">Input Parameter gets populated with the Context object assigned.</param>
        /// <param name="image">Input Parameter depicting the image being captured</param>
        [UnmanagedFunctionPointer(System.Runtime.InteropServices.CallingConvention.StdCall)]
        public delegate void CG4_CallbackPreviewImage( [MarshalAs(UnmanagedType.IUnknown)]Object Context, ImageData image );

        /// <summary>
        /// Callback Result image types
        /// </summary>


        /// <summary>
        /// delegate for the Taking Result image callback function.  Notifies the client that the Result Image is being taken by the scanner.
        /// </summary>
        /// <param name="Context">Input Parameter gets populated with the Context object assigned.</param>
        [UnmanagedFunctionPointer(System.Runtime.InteropServices.CallingConvention.StdCall)]
        public delegate void CG4_CallbackTakingResultImage( [MarshalAs(UnmanagedType.IUnknown)]Object Context );

        /// <summary>
        /// delegate for the Result image callback function.  Notifies the client that the Result Image has been taken by the scanner.
        /// </summary>
        /// <param name="Context">Input Parameter gets populated with the Context object assigned.</param>
        /// <param name="imageStatus">Image Status after the scan</param>
        /// <param name="image">The Result Image that has been captured</param>
        /// <param name="imageType">Image type</param>
        /// <param name="detectedObjects">Number of Fingers detected in the Result Image</param>
        [UnmanagedFunctionPointer(System.Runtime.InteropServices.CallingConvention.StdCall)]
        public delegate void CG4_CallbackResultImage( [MarshalAs(UnmanagedType.IUnknown)]Object Context, int imageStatus, ImageData image, CG4ImageType imageType, int detectedObjects );

        /// <summary>
        /// Callback Foot Switch image
        /// </summary>


        /// <summary>
        /// delegate for the Taking Foot Switch callback function.  Notifies the client that the Foot Switch Image has been taken by the scanner.
        /// </summary>
        /// <param name="Context">Input Parameter gets populated with the Context object assigned.</param>
        [UnmanagedFunctionPointer(System.Runtime.InteropServices.CallingConvention.StdCall)]
        public delegate void CG4_CallbackFootSwitch( [MarshalAs(UnmanagedType.IUnknown)]Object Context);

        /// <summary>
        ///  Callback Device Is connected messages
        /// </summary>


        /// <summary>
        /// delegate for the Device Connected callback function.  Notifies the client if a device has been connected when running CG4_Main_Initialize
        /// </summary>
        /// <param name="Context">Input Parameter gets populated with the Context object assigned.</param>
        /// <param name="bIsExist">true: a matching device exist; false: a matching device does NOT exist'</param>
        [UnmanagedFunctionPointer(System.Runtime.InteropServices.CallingConvention.StdCall)]
        public delegate void CG4_CallbackDeviceIsConnected( [MarshalAs(UnmanagedType.IUnknown)] Object Context, bool bIsExist );

        /// <summary>
        /// Callback quality method delegate message
        /// </summary>

        /// <summary>
        /// delegate for the object quality callback function.  Notifies the client of the object quality for each object scanned in the Result Image.
        /// </summary>
        /// <param name="Context">Input Parameter gets populated with the Context object assigned.</param>
        /// <param name="fingerCountState">state on the finger count, either too many objects, too few objects, or OK</param>
        /// <param name="QualityArray">Array of object quality types showing the object quality for each object detected in the Result Image</param>
        /// <param name="qualityCount">Number of items in QualityArray</param> 
        [UnmanagedFunctionPointer(System.Runtime.InteropServices.CallingConvention.StdCall)]
        public delegate void CG4_CallbackObjectQuality([MarshalAs(UnmanagedType.IUnknown)] object Context, CG4ObjectCountState fingerCountState, ref CG4ObjectQualityState QualityArray, int qualityCount);

         /// <summary>
        /// Callback keypad message
        /// </summary>

        /// <summary>
        /// delegate for the keypad callback function.  Notifies the client that a key has been pressed on the keypad of a scanner.
        /// </summary>
        /// <param name="Context">Input Parameter gets populated with the Context object assigned.</param>
        /// <param name="keypadType">type of keypad, CS-ST011-C or CS-ST011-D; No keypad; available or connected</param>
        [UnmanagedFunctionPointer(System.Runtime.InteropServices.CallingConvention.StdCall)]
        public delegate void CG4_CallbackKeypad([MarshalAs(UnmanagedType.IUnknown)] object Context, CG4KeypadType keypadType);

        /// <summary>
        /// Structure used to store the roll parameter variables
        /// </summary>
        [Serializable]
        public struct CgRollParameters
        {
            /// Field indicates the maximum number of frames the API will capture on a Roll
            public int MaxFrameNumber;
            /// Field provides the Rolling Mode Slide Detection Algorithm.  If on, the algorithm will stop on a slide, otherwise the algorithm continues even though the finger is sliding.  0 to disable the feature and not produce a error code, 1 to enable the feature and produce a error code if a slide is detected
            public int SlideDetectionStatus; 
            /// Field provides the Rolling Mode Slide Detection Algorithm.  counter for the sliding pixel Rolling Mode sliding detection
            public int SlidingPixelCounter;
            /// Field provides the Rolling Mode Slide Detection Algorithm.  percent of pixels that are sliding compared to total pixels in the frame.  The default value if 10%
            public float SlidingPercentageThreshold; 
            /// Field provides the Rolling Mode Slide Detection Algorithm.  threshold for the Sum of Absolute Differences Mean of the frame.  The default value if 9
            public int SlidingSADMeanThreshlod;
            /// Field provides the Rolling Mode Slide Detection Algorithm.  threshold for the Sum of Absolute Differences Mean of the frame to detect rollback.  The default value if 50
            public int RollBackThreshold;
            /// Field provides the Rolling Mode Slide Detection Algorithm.  threshold for the Sum of Absolute Differences Mean of the frame to detect Sensor Error.  The default value if 50
            public int CheckSensorThreshold;
        };




        #endregion

        #region "Functions for CSD200"

        /// <summary>
        /// Frame house keeping functions
        /// </summary>
        /// \brief Get scanner exist information, e.g. CS500i is available.
        /// \param scannerExist scanner exist information.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Main_GetConnectedScanner( ref CG4ScannerExist scannerExist );

        /// \brief Get Multi-Scanner Exist Information.
        /// \param scannerExist An pointer to a memory which device informations of multi scanners is stored in. 
        /// \return Success code or error code.
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi, BestFitMapping = true)]
        public static extern ReturnCodes CG4_M_Main_GetConnectedScanner(ref CG4MScannerExist scannerExist);

        /// \brief Get Single-Scanner API (not running) version.
        /// \param info An pointer to a memory which the API version is stored in. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Main_GetAPIVersion( ref CG4ApiVersion info);
       
        /// \brief Get Multi-Scanner API (not running) version.
        /// return value: if succeeds, it will return CG4_STATUS_OK, otherwise it will return error code
        /// \param info A pointer to a memory which the API version is stored in. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Main_GetAPIVersion(ref CG4ApiVersion info);


        /// \brief Get API running information.
        /// \param info A pointer to a memory which running information of the API is stored in. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Main_GetRunningInfo( ref CG4RunningInfo info);

        /// \brief Get running info of a scanner device
        /// \param handle Scanner device handle. 
        /// \param info A pointer to a memory which running information of the scanner device is stored in. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Main_GetRunningInfo( int handle, ref CG4RunningInfo info);

        /// \brief Initialize the API and connect to the device.
        /// \param ScannerType Define the type of device you want to connect to. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Main_Initialize( CG4ScannerType ScannerType );
        
        /// \brief Initialize the API and connect to the device.
        /// \param deviceIndex The index of the scanner device to be initialized, between 0 and 9. 
        /// \param handle A pointer to a integer to store the returned scanner device handle. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Main_Initialize( Int32 deviceIndex, ref Int32 handle );

        /// \brief Deinitialize the API.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Main_DeInitialize();

        /// \brief Deinitialize a single-scanner device.
        /// \param handle Scanner device handle. 
        /// \return Success code or error code.
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Main_DeInitialize( int handle);

        /// \brief Deinitialize one or all devices, Including multi-scanners.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Main_DeInitializeAll( );

        /// \brief Fast start up the device into standby mode to prepair for capture.
        /// \param ScannerType Define the type of device you want to connect to. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Main_FastStartup( CG4ScannerType ScannerType );
        
        /// \brief Whether the device is Initialized.
        /// \param handle Scanner device handle. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Main_IsInitialized( int handle );

        /// \brief Stand device into standby mode.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Main_StandBy();

        /// \brief Read device information.
        /// \param info A pointer to a memory which the device information is stored in. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Main_GetDeviceInfo(ref CG4PropertyInfo info );

        /// \brief Read information of a scanner device.
        /// \param handle Scanner device handle.
        /// \param info A pointer to a memory which the device information is stored in. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Main_GetDeviceInfo( int handle, ref CG4PropertyInfo info);

        /// <summary>
        /// Capture abilities 
        /// </summary>
        /// \brief Set capture mode.
        /// \param imageType Image Type to be acquired. 
        /// \param imageResolution Resolution to be acquired. 
        /// \param AutoCapture Set true to start the detection process of AutoCapture.
        /// \param AutoContrast Set true to start the detection process of Contrast optimization
        /// \param resultWidth Width of final Image.
        /// \param resultHeight Height of final Image.
        /// \param baseResolutionX X Resolution of final Image in DPI.
        /// \param baseResolutionY Y resolution of final Image in DPI.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi, BestFitMapping = true)]
        public static extern ReturnCodes CG4_Capture_SetMode( CG4ImageType imageType, CG4ImageResolution imageResolution, bool AutoCapture, bool AutoContrast, ref IntPtr resultWidth, ref IntPtr resultHeight, ref IntPtr baseResolutionX, ref IntPtr baseResolutionY);

        /// \brief Set capture mode of a scanner device.
        /// \param handle Scanner device handle. 
        /// \param imageType Image Type to be acquired. 
        /// \param imageResolution Resolution to be acquired. 
        /// \param AutoCapture Set true to start the detection process of AutoCapture. Always FALSE for multi-device mode.
        /// \param AutoContrast Set true to start the detection process of Contrast optimization
        /// \param resultWidth Width of final Image.
        /// \param resultHeight Height of final Image.
        /// \param baseResolutionX X Resolution of final Image in DPI.
        /// \param baseResolutionY Y resolution of final Image in DPI.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static unsafe extern ReturnCodes CG4_M_Capture_SetMode( Int32 handle, CG4ImageType imageType, CG4ImageResolution imageResolution, bool AutoCapture, bool AutoContrast, Int32* resultWidth, Int32* resultHeight, Int32* baseResolutionX, Int32* baseResolutionY );

        /// <summary>
        /// Capture Methods
        /// </summary>
        /// <param name="numberOfObjects">The number of objects that should be acquired for the result image (responding to the last used set-mode).  The limit of objects is based on the Scanner being used, Check hardware User manual for correct value.</param>
        /// <param name="AutoAcquireResultImage">Indicates the API has to take the result image immediately after detecting correct number of fingers, which has the same function as CG4_Capture_AcquireResultImage with numberOfObjects</param>
        /// <returns>Error Code or status okay</returns>
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Capture_Start(int numberOfObjects, bool AutoAcquireResultImage);
        /// \brief Start a capture action.
        /// \param handle Scanner device handle. 
        /// \param numberOfObjects The number of objects that should be acquired for the result image (responding to the last used set-mode). The range of the value is between 1 and 10.
        /// \param AutoAcquireResultImage Indicates the API has to take the result image immediately after detecting correct number of fingers, which has the same function as CG4_Capture_AcquireResultImage with numberOfObjects
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_Start( Int32 handle, Int32 numberOfObjects, bool AutoAcquireResultImage );

        /// \brief Abort current capture action.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Capture_Abort();

         /// \brief Abort current capture action of a scanner device.
         /// \param handle Scanner device handle. 
         /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_Abort( Int32 handle );


        /// \brief Take a result image manually.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Capture_TakeResultImage();
        
        /// \brief Take a result image manually of a scanner device.
        /// \param handle Scanner device handle. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_TakeResultImage( Int32 handle );

        /// \brief Manually acquire result image.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Capture_AcquireResultImage();
  
        /// \brief Manually acquire result image of a scanner device.
        /// \param handle Scanner device handle. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_AcquireResultImage( Int32 handle );

        /// <summary>
        /// Optimize image quality
        /// </summary>
        /// Calling this on a regular basis will adjust the image quality
        /// \brief Start contrast optimization.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Capture_OptimizeContrast();

        /// LED functions
        /// \brief Set LED(s) status; for a big LED, available range is from 0x00-0xFF; for finger LED status, 1 means blue LED lights up, 0 means red LED light up.
        /// \param CapTypeApi Image type details for the LED's states. 
        /// \param StateLEDs the offset of the led-array.
        /// \return Success code or Error code
        ///
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern unsafe ReturnCodes CG4_Controls_SetStateLEDs( CG4ImageType CapTypeApi, byte* StateLEDs );

        /// \brief Set LED(s) status of a scanner device.
        /// \param handle Scanner device handle. 
        /// \param CapTypeApi Image type details for the LED's states. 
        /// \param StateLEDs the offset of the led-array.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern unsafe ReturnCodes CG4_M_Controls_SetStateLEDs( Int32 handle, CG4ImageType CapTypeApi, byte* StateLEDs );

        /// \brief Set LED status for big LED only; finger LED and no-LED type cannot use this function.
        /// \param ledType Color of the LED lamp. 
        /// \param ledValue LED status value, valid range is from 0x00 to 0x0ff, value of each bit means a color: bit0--Blue, bit1--Green, bit2--Red.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Controls_SetLEDs( CG4LedType ledType, int ledValue );

        /// \brief Set LED status for big LED only.
        /// \param handle Scanner device handle. 
        /// \param ledType Color of the LED lamp. 
        /// \param ledValue LED status value, valid range is from 0x00 to 0x0ff, value of each bit means a color: bit0--Blue, bit1--Green, bit2--Red.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Controls_SetLEDs( Int32 handle, CG4LedType ledType, Int32 ledValue );

        /// \brief Get LED status for big LED only. For Ethernet-interface mode, this will read back the last value being set by the API.
        /// \param ledType LED type. 
        /// \param ledValue LED status value, valid range is from 0x00 to 0x0ff, bit means a color: 0--BLUE, 1--GREEN, 2--RED.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern unsafe ReturnCodes CG4_Controls_GetLEDs( CG4LedType ledType, int* ledValue );

        /// \brief Get LED status for big LED only.
        /// \param handle Scanner device handle.
        /// \param ledType LED type. 
        /// \param ledValue LED status value, valid range is from 0x00 to 0x0ff, bit means a color: 0--BLUE, 1--GREEN, 2--RED.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern unsafe ReturnCodes CG4_M_Controls_GetLEDs( Int32 handle, CG4LedType ledType, int* ledValue );

        /// \brief Control the beeper; CS500i and CSD450 are powered by 5V, the beeper will beep, and the other models's firmware version is lower than 2.7, so, it's not supported for them.
        /// \param BeepMode 0:No beep; 1:Short beep once(120ms); 2:Short beep twice(Beeep Beeep); 4: Long beep once(460ms)
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Controls_Beeper( int BeepMode );

        /// \brief Control the beeper of a scanner device; CS500i and CSD450 are powered by 5V, the beeper will beep, and the other models's firmware version is lower than 2.7, so, it's not supported for them.
        /// \param handle Scanner device handle. 
        /// \param BeepMode 0:No beep; 1:Short beep once(120ms); 2:Short beep twice(Beeep Beeep); 4: Long beep once(460ms)
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Controls_Beeper( Int32 handle, Int32 BeepMode );

        /// <summary>
        /// Roller commands. Only needed if using CG4_Capture_StartRolling with FlagRqL and FlagRqR
        /// flags
        /// </summary>
        /// \brief Set CaptureOK to continue rolling -- only used during rolling.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Capture_SetCaptureOK();

        /// \brief Set CaptureOK to continue rolling -- only used during rolling, of a scanner device.
        /// \param handle Scanner device handle. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_SetCaptureOK( Int32 handle);

        /// \brief Set a flag to let API continue rolling -- only used during rolling; please notice that this function should be set before starting rolling.
        /// \param flag true(rolling data will be updated and transferred to host immediately after rolling starts; false(when complete the current frame finger capture, the scanner will stop roll sensing and not to acquire more frame data until users set StartRolling again(=1))
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Capture_SetStartRollingFlag( bool flag );

        /// \brief Set a flag to let API continue rolling -- only used during rolling; please notice that this function should be set before starting rolling, of a scanner device.
        /// \param handle Scanner device handle. 
        /// \param flag true(rolling data will be updated and transferred to host immediately after rolling starts; false(when complete the current frame finger capture, the scanner will stop roll sensing and not to acquire more frame data until users set StartRolling again(=1))
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_SetStartRollingFlag( Int32 handle, bool flag );

        /// <summary>
        /// This function returns the parameters of the roll mode.
        /// </summary>
        /// \brief Get roll parameters
        /// \param para A pointer to a memory which the roll parameters is stored in.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern unsafe ReturnCodes CG4_Capture_GetRollParameters( CgRollParameters * para );

        /// \brief Get roll parameters
        /// \param handle Scanner device handle. 
        /// \param para A pointer to a memory which the roll parameters is stored in.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_GetRollParameters(Int32 handle, ref CgRollParameters para );		

        /// <summary>
        /// This function can be used to set the parameters of the roll mode
        /// If the input para has an incorrect value. The function will set the 
        /// roll parameter to its default value.
        /// </summary>
        /// <param name="para">It passes the parameters of capture being used</param>
        /// <returns>Error Code or status okay</returns>
        /// \brief Set Roll Parameters; if the 'para' has an incorrect value. The function will set the roll parameter to its default value.
        /// \param para A pointer to a memory which the roll parameters is stored in.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Capture_SetRollParameters(CgRollParameters para );

        /// \brief Set Roll Parameters; if the 'para' has an incorrect value. The function will set the roll parameter to its default value.
        /// \param handle Scanner device handle. 
        /// \param para A pointer to a memory which the roll parameters is stored in.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_SetRollParameters( Int32 handle, CgRollParameters para );

        /// \brief Set updated calibration for preview image
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Capture_Calibration( );

        /// \brief Set updated calibration for preview image, of a scanner device.
        /// \param handle Scanner device handle. 
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_Calibration(Int32 handle);

        /// <summary>
        /// Register callback delegate information with API 
        /// </summary>
        /// \brief Register callback information for FootSwitch single state. Sometimes FootSwitch callback might be masked by Main Foot Switch application, User can handle FootSwitch by sending window message. 
        /// \param hWnd if hWnd equals NULL, this will send a WM_FOOTSWITCH_MESSAGE message to the API message queue when user short click the FootSwitch, if hWnd is not NULL, send the user define window message to the window. 
        /// \param Msg User defined windows message.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern unsafe ReturnCodes CG4_Controls_RegisterFootSwitchInfo( void * hWnd, UInt32 Msg );

        /// \brief Register callback information for FootSwitch single state, of a scanner device. Sometimes FootSwitch callback might be masked by Main Foot Switch application, User can handle FootSwitch by sending window message. 
        /// \param handle Scanner device handle. 
        /// \param hWnd if hWnd equals NULL, this will send a WM_FOOTSWITCH_MESSAGE message to the API message queue when user short click the FootSwitch, if hWnd is not NULL, send the user define window message to the window. 
        /// \param Msg User defined windows message.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern unsafe ReturnCodes CG4_M_Controls_RegisterFootSwitchInfo(Int32 handle, void * hWnd, UInt32 Msg );

        /// <summary>
        /// Register a callback delegate that receives preview images.  You still need to call CG4_Capture_SetMode to put the API into preview mode before receiving
        /// preview images to your callback function.
        /// </summary>
        /// <param name="callback">Delegate of a function CG4_CallbackPreviewImage, which will be called every image capture event.</param>
        /// <param name="Context">A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackPreviewImage function.</param>
        /// <returns>Error Code or status okay</returns>
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Auto, BestFitMapping = true)]
        public static extern ReturnCodes CG4_Capture_RegisterCallbackPreviewImage([MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackPreviewImage callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);
        /// \brief Register a callback delegate that receives preview images, of a scanner device. You still need to call CG4_Capture_SetMode to put the API into preview mode before receiving preview images to your callback function.
        /// \param handle Scanner device handle. 
        /// \param callback Delegate of a function CG4_CallbackPreviewImage, which will be called every image capture event.
        /// \param Context A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackPreviewImage function.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_RegisterCallbackPreviewImage(Int32 handle, [MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackPreviewImage callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);

        /// <summary>
        /// Register a callback delegate that will be called after the result image is taken
        /// </summary>
        /// <param name="callback">Delegate of a function CG4_CallbackTakingResultImage, which will be called when taking result image, not mandatory.</param>
        /// <param name="Context">A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackTakingResultImage function.</param>
        /// <returns>Error Code or status okay</returns>
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Auto, BestFitMapping = true)]
        public static extern ReturnCodes CG4_Capture_RegisterCallbackTakingResultImage([MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackTakingResultImage callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);
        /// \brief Register a callback delegate that will be called after the result image is taken, of a scanner device.
        /// \param handle Scanner device handle. 
        /// \param callback Delegate of a function CG4_CallbackTakingResultImage, which will be called when taking result image, not mandatory.
        /// \param Context A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackTakingResultImage function.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_RegisterCallbackTakingResultImage(Int32 handle, [MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackTakingResultImage callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);

        /// <summary>
        /// Register a callback delegate that receives result images
        /// </summary>
        /// <param name="callback">Delegate of a function CG4_CallbackResultImage, which will be called when result image is got.</param>
        /// <param name="Context">A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackResultImage function.</param>
        /// <returns>Error Code or status okay</returns>
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Auto, BestFitMapping = true)]
        public static extern ReturnCodes CG4_Capture_RegisterCallbackResultImage([MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackResultImage callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);
        /// \brief Register a callback delegate that receives result images, of a scanner device.
        /// \param handle Scanner device handle. 
        /// \param callback Delegate of a function CG4_CallbackResultImage, which will be called when result image is got.
        /// \param Context A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackResultImage function.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_RegisterCallbackResultImage(Int32 handle, [MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackResultImage callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);

        /// <summary>
        /// This function can be used to register the Foot Switch Click callback method with the CSD200.
        /// </summary>
        /// <param name="callback">Delegate of a function CG4_CallbackFootSwitch, which will be called when the clients click the FootSwitch.</param>
        /// <param name="Context">A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackFootSwitch function.</param>
        /// <returns>Error Code or status okay</returns>
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Auto, BestFitMapping = true)]
        public static extern ReturnCodes CG4_Capture_RegisterCallbackFootSwitch([MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackFootSwitch callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);
        /// \brief Register a callback delegate that receives result images, of a scanner device.
        /// \param handle Scanner device handle. 
        /// \param callback Delegate of a function CG4_CallbackFootSwitch, which will be called when the clients click the FootSwitch.
        /// \param Context A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackFootSwitch function.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_RegisterCallbackFootSwitch(Int32 handle, [MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackFootSwitch callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);

        /// <summary>
        /// This function can be used to register the Keypad Click callback method with the CSD200.
        /// </summary>
        /// <param name="callback">Delegate of a function CG4_CallbackKeypad, which will be called when the clients click the Keypad on the finger scanner.</param>
        /// <param name="Context">A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackKeypad function.</param>
        /// <returns>Error Code or status okay</returns>
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Auto, BestFitMapping = true)]
        public static extern ReturnCodes CG4_Capture_RegisterCallbackKeypad([MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackKeypad callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);
        /// \brief Register a callback delegate that receives result images, of a scanner device.
        /// \param handle Scanner device handle. 
        /// \param callback Delegate of a function CG4_CallbackKeypad, which will be called when the clients click the Keypad on the finger scanner.
        /// \param Context A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackKeypad function.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_RegisterCallbackKeypad(Int32 handle, [MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackKeypad callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);

        /// <summary>
        /// This function can be used to register the Object Quality callback method with the CSD200.
        /// </summary>
        /// <param name="callback">Delegate of a function CG4_CallbackObjectQuality, which will be called then the clients downloads the final image.</param>
        /// <param name="Context">A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackObjectQuality function.</param>
        /// <returns>Error Code or status okay</returns>
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Auto, BestFitMapping = true)]
        public static extern ReturnCodes CG4_Capture_RegisterCallbackObjectQuality([MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackObjectQuality callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);
        /// \brief Register a callback delegate that receives result images, of a scanner device.
        /// \param handle Scanner device handle.
        /// \param callback Delegate of a function CG4_CallbackObjectQuality, which will be called then the clients downloads the final image.
        /// \param Context A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackObjectQuality function.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_RegisterCallbackObjectQuality(Int32 handle, [MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackObjectQuality callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);

        /// <summary>
        /// This function can be used to register the Callback Device Connected with the CSD200.
        /// </summary>
        /// <param name="callback">Delegate of a function CG4_CallbackDeviceIsConnected, which will be called when user running CG4_Main_Initialize function.</param>
        /// <param name="Context">A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackDeviceIsConnected function.</param>
        /// <returns>Error Code or status okay</returns>
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Auto, BestFitMapping = true)]
        public static extern ReturnCodes CG4_Capture_RegisterCallbackDeviceIsConnected([MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackDeviceIsConnected callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);
        /// \brief Register callback information for allback Device Connected notification.
        /// \param handle Scanner device handle.
        /// \param callback Delegate of a function CG4_CallbackDeviceIsConnected, which will be called when user running CG4_Main_Initialize function.
        /// \param Context A pointer to a memory which is used to store data of the reult callback function, who call the function, must ensure the memory address is valid when call the CG4_CallbackDeviceIsConnected function.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_RegisterCallbackDeviceIsConnected(Int32 handle, [MarshalAs(UnmanagedType.FunctionPtr)] CG4_CallbackDeviceIsConnected callback, [MarshalAs(UnmanagedType.IUnknown)] Object Context);


            /// \brief Get image mask status information, the image mask is a byte array which contains 1456x1456 bits, each bit indicates one pixel's status, 0 - mask, 1 - non-mask, when there is no mask a pixel's value will always equals 1.
            /// \param pImageMask pImageMask status data array, the new status will be written to the memory which points to the address .
            /// \return Success code or Error code
            [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static unsafe extern ReturnCodes CG4_Capture_GetImageMask( byte * pImageMask );

        /// \brief Get image mask status information, the image mask is a byte array which contains 1456x1456 bits, each bit indicates one pixel's status, 0 - mask, 1 - non-mask, when there is no mask a pixel's value will always equals 1, of a scanner device.
        /// \param handle Scanner device handle. 
        /// \param pImageMask pImageMask status data array, the new status will be written to the memory which points to the address .
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static unsafe extern ReturnCodes CG4_M_Capture_GetImageMask( Int32 handle, byte * pImageMask );

        /// \brief Set parameters for the auto-capture algorithm.
        /// \param para A strutcture of the parameter for the auto-capture function.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static  extern ReturnCodes CG4_Capture_SetAutoCapInfo(CG4AutoCapInfo para);

        /// \brief Set parameters for the auto-capture algorithm, of a scanner device.
        /// \param handle Scanner device handle. 
        /// \param para A strutcture of the parameter for the auto-capture function.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static  extern ReturnCodes CG4_M_Capture_SetAutoCapInfo( Int32 handle, CG4AutoCapInfo para);

        /// \brief Set auto-capture area only in the live mode..
        /// \param bAutoCapArea switch on/off the mode. If this switch is on the area will be configured to the specified values, otherwise the area will be set to configured to whole scanning area (CSD450 - 1456x1456pix, CSD330 - 1456x272pix)
        /// \param xPos x-coordinate of the area in pixels.
        /// \param yPos y-coordinate of the area in pixels.
        /// \param width width of the area in pixels.
        /// \param height height of the area in pixels.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Capture_SetAutoCapArea( bool bAutoCapArea, int xPos, int yPos, int width, int height);

        /// \brief Set auto-capture area only in the live mode of a scanner device.
        /// \param handle Scanner device handle. 
        /// \param bAutoCapArea switch on/off the mode. If this switch is on the area will be configured to the specified values, otherwise the area will be set to configured to whole scanning area (CSD450 - 1456x1456pix, CSD330 - 1456x272pix)
        /// \param xPos x-coordinate of the area in pixels.
        /// \param yPos y-coordinate of the area in pixels.
        /// \param width width of the area in pixels.
        /// \param height height of the area in pixels.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_SetAutoCapArea( Int32 handle, bool bAutoCapArea, int xPos, int yPos, int width, int height);

        /// \brief Set auto-capture minimum square finger numbers.
        /// \param nFinMask A  mask value combines (bitwise OR) up to 4 flags FINGER_LEFT_INDEX to specify individual finger square numbers to detect finger presence.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_Capture_SetAutoCapFinMask( int nFinMask );

        /// \brief Set auto-capture minimum square finger numbers of a scanner device.
        /// \param handle Scanner device handle. 
        /// \param nFinMask A  mask value combines (bitwise OR) up to 4 flags FINGER_LEFT_INDEX to specify individual finger square numbers to detect finger presence.
        /// \return Success code or Error code
        [DllImport(@"CG4EssentialsApi.dll", CallingConvention = CallingConvention.StdCall, CharSet = CharSet.Ansi)]
        public static extern ReturnCodes CG4_M_Capture_SetAutoCapFinMask( Int32 handle, int nFinMask );

        #endregion

        #endregion
    }
}
#pragma warning restore 1591
