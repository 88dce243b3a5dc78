/*
 * Drives a native fingerprint scanner library and a template SDK from one class: scanner setup,
 * image capture, a quality value, template extraction and template matching. For the caller,
 * capture is blocking. captureFP registers a result callback, starts the device, then waits on a
 * shared static AutoResetEvent. UserResultFuc signals that event after copying and flipping the
 * image into m_dstArray. cancelCapture, deInitializeScanner and the disconnect callback also set
 * the event, so any of them ends the wait early, and a disconnect clears the lazily set extract
 * and match flags so the SDK is initialized again on next use.
 */
using System;
using System.Linq;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.Drawing;


namespace DorlaZo
{
    /// <summary>
    /// Return codes and tuning values; the fields are static but not const or readonly, so they can
    /// be reassigned at run time.
    /// </summary>
    public class CSD200APICodes
    {
        public static int SUCCESS = 0;

        /// <summary>
        /// Returned by captureFP only when the wait for an image runs out.
        /// </summary>
        public static int ERROR_TIMEOUT = -5555;

        /// <summary>
        /// Used when the caller passes a timeout of zero or less, e.g. captureFP(0, ...) or
        /// captureFP(-1, ...) waits 30000 ms.
        /// </summary>
        public static int CAPTURE_TIMEOUT_MILLISECONDS = 30000;

        /// <summary>
        /// Compared inclusively: a score of exactly 10000 counts as a match, 9999.9 does not.
        /// </summary>
        public static double MIN_MATCHSCORE = 10000; 

    }

    public class IxteToCSD200APIs
    {
        //Image
        private static AutoResetEvent captureCompleteEvent = new AutoResetEvent(false);
        /// <summary>
        /// The event is static, so every instance shares it: a Set from any instance's callback,
        /// cancel or deinit releases a capture waiting in any other.
        /// </summary>
        private static WaitHandle[] waitHandles = new WaitHandle[] { captureCompleteEvent };

        /// <summary>
        /// Written only by DeviceConncetedFunc on a callback thread; it starts false, so
        /// isDeviceInitialized reports false until the device-connected callback reports the
        /// scanner present.
        /// </summary>
        private bool bConnected;
        /// <summary>
        /// Holds the latest image; captureFP nulls it before each capture so the callback allocates
        /// a buffer sized for the new image, and the same array is then handed to the caller.
        /// </summary>
        private byte[] m_dstArray;
        /// <summary>
        /// 320x480 is only the starting size; UserResultFuc overwrites both with the dimensions of
        /// each delivered image.
        /// </summary>
        private int m_Width;
        private int m_Height;

        //ISO Extract
        private bool bExtract_Init;
        /// <summary>
        /// Set after the first successful InitMatch and cleared on disconnect, so InitMatch runs
        /// again after the scanner comes back.
        /// </summary>
        private bool bMatch_Init;


        //Delegate
        CSD200Wrapper.CG4_CallbackDeviceIsConnected _CallbackDeviceConnectedDelegate;
        /// <summary>
        /// Replaced on every captureFP call; the field keeps the delegate referenced while native
        /// code may still call it.
        /// </summary>
        CSD200Wrapper.CG4_CallbackResultImage _CallbackResultImageDelegate;

        /// <summary>
        /// The connection delegate is built here and kept in a field so the instance passed to the
        /// registration in initializeScanner stays referenced.
        /// </summary>
        public IxteToCSD200APIs()
        {
            m_dstArray = null;

            m_Width = 320;
            m_Height = 480;

            //Extract Template
            bExtract_Init = false;

            //Match
            bMatch_Init = false;

            //Delegate
            _CallbackDeviceConnectedDelegate = new CSD200Wrapper.CG4_CallbackDeviceIsConnected(DeviceConncetedFunc);
        }

        /// <summary>
        /// True only when the query succeeds and the returned structure reports the scanner
        /// present; any failing return code gives false.
        /// </summary>
        public bool isDeviceConnected()
        {
            bool bRes = false;

            CSD200Wrapper.CG4ScannerExist pCSD200Connected = new CSD200Wrapper.CG4ScannerExist();
            CSD200Wrapper.ReturnCodes prc = CSD200Wrapper.CG4_Main_GetConnectedScanner(ref pCSD200Connected);

            if (prc == CSD200Wrapper.ReturnCodes.OPERATION_SUCCESS && pCSD200Connected.bCSD200)
                bRes = true;

            return bRes;
        }

        /// <summary>
        /// Has a side effect: when the callback has marked the scanner gone, it deinitializes the
        /// library before returning false.
        /// </summary>
        public bool isDeviceInitialized()
        {
            //This bConnected is important to check. It is updated through callback.
            if (!bConnected)
            {
                CSD200Wrapper.CG4_Main_DeInitialize();
                return false;
            }
            bool bRes = false;

            CSD200Wrapper.CG4RunningInfo pRunningInfo = new CSD200Wrapper.CG4RunningInfo();
            CSD200Wrapper.ReturnCodes prc = CSD200Wrapper.CG4_Main_GetRunningInfo(ref pRunningInfo);

            if (prc == CSD200Wrapper.ReturnCodes.OPERATION_SUCCESS && pRunningInfo.bIsInitialized)
                bRes = true;

            return bRes;
        }

        /// <summary>
        /// Resets any earlier session, initializes, and turns the LED off whatever the result. The
        /// connection callback is registered only on success, and iRetVal stays SUCCESS whatever
        /// that registration returns.
        /// </summary>
        public int initializeScanner()
        {
            int iRetVal = -1;

            CSD200Wrapper.CG4_Main_DeInitialize();

            CSD200Wrapper.ReturnCodes prc = CSD200Wrapper.CG4_Main_Initialize(CSD200Wrapper.CG4ScannerType.CG4_SCANNER_CSD200);

            CSD200Wrapper.CG4_Controls_SetLEDs(CSD200Wrapper.CG4LedType.CG4_LED_EXTEND, 0);

            if (prc != CSD200Wrapper.ReturnCodes.OPERATION_SUCCESS)
            {
                // The driver's ReturnCodes value is passed back as its integer value.
                iRetVal = Convert.ToInt32(prc);
            }
            else
            {
                iRetVal = CSD200APICodes.SUCCESS;
                prc = CSD200Wrapper.CG4_Capture_RegisterCallbackDeviceIsConnected(_CallbackDeviceConnectedDelegate, this);
            }

            return iRetVal;
        }

        /// <summary>
        /// The event is set before deinitializing so a captureFP blocked in WaitAny returns at
        /// once; that capture then finds no image and gives back a null array.
        /// </summary>
        public int deInitializeScanner()
        {
            captureCompleteEvent.Set();

            CSD200Wrapper.ReturnCodes prc = CSD200Wrapper.CG4_Main_DeInitialize();

            CSD200Wrapper.CG4_Controls_SetLEDs(CSD200Wrapper.CG4LedType.CG4_LED_EXTEND, 0);

            return Convert.ToInt32(prc);
        }

        /// <summary>
        /// Copies characters up to the first NUL: {'A','B','\0','X'} gives "AB", and an array with
        /// no NUL is copied whole.
        /// </summary>
        private String CopyString(char[] szString)
        {
            StringBuilder output = new StringBuilder();
            for (int ii = 0; ii < szString.Length; ii++)
            {
                if (szString[ii] == 0x00) break;
                output.Append(szString[ii]);
            }
            return output.ToString();
        }

        /// <summary>
        /// Shows a modal notice, then a borderless status form, and runs calibration on the calling
        /// thread with the LED on. Returns the calibration result code; on failure it also shows
        /// the code in a message box.
        /// </summary>
        public int calibrateSensor(String strMsg)
        {
            MessageBox.Show(strMsg, "Fabrikam CSD200", MessageBoxButtons.OK);

            Form frmBusMCBC = null;
            Label lblSwitch = null;
            Label lblRebootDevice = null;
        
            frmBusMCBC = new Form();
            frmBusMCBC.Size = new Size(365, 75);
            frmBusMCBC.StartPosition = FormStartPosition.CenterScreen;
            frmBusMCBC.Text = "";
            frmBusMCBC.ControlBox = true;
            frmBusMCBC.BackColor = Color.WhiteSmoke;
            frmBusMCBC.FormBorderStyle = FormBorderStyle.None;

            lblSwitch = new Label();
            lblSwitch.AutoSize = true;
            lblSwitch.BackColor = Color.WhiteSmoke;
            lblSwitch.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblSwitch.Location = new System.Drawing.Point(73, 22);
            lblSwitch.Size = new System.Drawing.Size(110, 14);
            lblSwitch.TabIndex = 0;
            lblSwitch.Text = "Calibrating Scanner...";

            lblRebootDevice = new Label();
            lblRebootDevice.AutoSize = true;
            lblRebootDevice.BackColor = Color.WhiteSmoke;
            lblRebootDevice.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblRebootDevice.Location = new System.Drawing.Point(73, 39);
            lblRebootDevice.Size = new System.Drawing.Size(218, 14);
            lblRebootDevice.TabIndex = 1;
            lblRebootDevice.Text = "Please DO NOT keep finger on sensor.";
      
            frmBusMCBC.Controls.Add(lblSwitch);
            frmBusMCBC.Controls.Add(lblRebootDevice);

            // Show is non-modal and Refresh forces a paint now, because the blocking calibration
            // call below keeps the message loop from painting.
            frmBusMCBC.Show();
            frmBusMCBC.Refresh();

            CSD200Wrapper.CG4_Controls_SetLEDs(CSD200Wrapper.CG4LedType.CG4_LED_EXTEND, 1);

            CSD200Wrapper.ReturnCodes rc = CSD200Wrapper.CG4_Capture_Calibration();
            if (rc != CSD200Wrapper.ReturnCodes.OPERATION_SUCCESS)
            {
                frmBusMCBC.Close();
                MessageBox.Show("Calibration Failed. Error :" + Convert.ToInt32(rc));
                return Convert.ToInt32(rc);
            }

            frmBusMCBC.Close();

            CSD200Wrapper.CG4_Controls_SetLEDs(CSD200Wrapper.CG4LedType.CG4_LED_EXTEND, 0);

            return Convert.ToInt32(rc);
        }

        /// <summary>
        /// Registers the result callback, sets single-finger 500 resolution mode, starts capture
        /// and blocks until the event is set or the timeout passes. Register failure returns that
        /// code with outputs zeroed; SetMode or Start failure leaves the result at -1. If cancel or
        /// deinit sets the event, WaitAny reports a signal and the success code is returned, but
        /// captureBytes comes back null.
        /// </summary>
        public int captureFP(int captureTimeOutMillis, ref byte[] captureBytes, ref int width, ref int height)
        {
            int iRetVal = -1;

            // Cleared first so a failed or cancelled capture cannot return the previous image.
            m_dstArray = null;

            IntPtr pAcqArea = System.IntPtr.Zero;
            IntPtr pWindowsHandle = System.IntPtr.Zero;
            IntPtr pContext = System.IntPtr.Zero;

            IntPtr pCallBackContext = System.IntPtr.Zero;


            CSD200Wrapper.ReturnCodes rc;

            // The delegate is kept in a field so it stays reachable for as long as this object
            // lives, including after this call returns.
            _CallbackResultImageDelegate = new CSD200Wrapper.CG4_CallbackResultImage(UserResultFuc);

            int timeout = (captureTimeOutMillis <= 0) ? CSD200APICodes.CAPTURE_TIMEOUT_MILLISECONDS : captureTimeOutMillis;

            //Delegate
            rc = CSD200Wrapper.CG4_Capture_RegisterCallbackResultImage(_CallbackResultImageDelegate, null);

            if (rc != CSD200Wrapper.ReturnCodes.OPERATION_SUCCESS)
            {
                m_dstArray = null;
                captureBytes = null;
                width = 0;
                height = 0;

                return Convert.ToInt32(rc);
            }

            CSD200Wrapper.CG4_Controls_SetLEDs(CSD200Wrapper.CG4LedType.CG4_LED_EXTEND, 1);

            rc = CSD200Wrapper.CG4_Capture_SetMode(CSD200Wrapper.CG4ImageType.CG4_FLAT_SINGLE_FINGER,
                                                    CSD200Wrapper.CG4ImageResolution.CG4_IMAGE_RESOLUTION_500,
                                                    true,
                                                    false,
                                                    ref pAcqArea,
                                                    ref pWindowsHandle,
                                                    ref pContext,
                                                    ref pCallBackContext);

            if (rc != CSD200Wrapper.ReturnCodes.OPERATION_SUCCESS)
            {
                m_dstArray = null;
            }
            else
            {
                rc = CSD200Wrapper.CG4_Capture_Start(1, true);


                if (rc != CSD200Wrapper.ReturnCodes.OPERATION_SUCCESS)
                {
                    CSD200Wrapper.CG4_Capture_Abort();
                    CSD200Wrapper.CG4_Controls_SetLEDs(CSD200Wrapper.CG4LedType.CG4_LED_EXTEND, 0);

                    m_dstArray = null;
                }
                else
                {
                    // Clears a signal left by an earlier cancel, deinit or disconnect; otherwise
                    // WaitAny would return at once with no image.
                    captureCompleteEvent.Reset();

                    ThreadPool.QueueUserWorkItem(new WaitCallback(this.UserTakingFuc), waitHandles[0]);

                    // Returns 0 (the only handle's index) when signalled, or
                    // WaitHandle.WaitTimeout when the time runs out.
                    int iEvRet = WaitHandle.WaitAny(waitHandles, timeout);

                    CSD200Wrapper.CG4_Controls_SetLEDs(CSD200Wrapper.CG4LedType.CG4_LED_EXTEND, 0);

                    iRetVal = Convert.ToInt32(rc);

                    // On timeout the capture is aborted and an interactive calibration runs before
                    // returning, so this call can block on a message box well past the timeout.
                    if (iEvRet == WaitHandle.WaitTimeout)
                    {
                        CSD200Wrapper.CG4_Capture_Abort();
                        m_dstArray = null;
                        iRetVal = CSD200APICodes.ERROR_TIMEOUT;

                        this.calibrateSensor("-> Fingerprint capture timed out.\n-> Sensor Calibration is about to start.\n-> Please make sure sensor surface is clean.\n-> Please do not place finger on sensor.");
                    }
                }
            }

            captureBytes = m_dstArray;

            // width and height change only when an image arrived; otherwise they keep whatever the
            // caller passed in.
            if (captureBytes != null)
            {
                width = m_Width;
                height = m_Height;
            }

            return iRetVal;
        }

        /// <summary>
        /// Clears the image outputs, captures, then computes a quality value and a template from
        /// the image. A negative extraction result replaces the capture code. With no image,
        /// cancelCapture runs, its result is discarded, and nfiq and isoTemplateBytes stay as
        /// passed.
        /// </summary>
        public int captureFP(int captureTimeOutMillis, ref Byte[] captureBytes, ref int width, ref int height, ref int nfiq, ref Byte[] isoTemplateBytes)
        {
            int iRetVal = -1;

            captureBytes = null;
            width = 0;
            height = 0;

            iRetVal = captureFP(captureTimeOutMillis, ref captureBytes, ref width, ref height);

            if (captureBytes != null)
            {
                // ComputeNFIQ takes an unmanaged pointer, so the image is copied into HGlobal
                // memory and freed right after the call.
                IntPtr pITLRawImage = Marshal.AllocHGlobal(captureBytes.Length);
                Marshal.Copy(captureBytes, 0, pITLRawImage, captureBytes.Length);
                int nfiqLocal = 0;
                float qualityLocal = 0;
                BioSdk710Wrapper.ComputeNFIQ(ref nfiqLocal, ref qualityLocal, pITLRawImage, m_Width, m_Height, 8, 500);

                Marshal.FreeHGlobal(pITLRawImage);

                nfiq = nfiqLocal;

                // m_dstArray is the same array as captureBytes here; an InitExtract failure throws
                // BioSDK710Exception out of this method.
                int iRetTe = ExtractTemplate(m_dstArray, m_Width, m_Height, ref isoTemplateBytes);

                if (iRetTe < 0)
                    iRetVal = iRetTe;
            }
            else
                this.cancelCapture();

            return iRetVal;
        }

        /// <summary>
        /// The device-info return code is ignored; the serial is read up to its first NUL.
        /// </summary>
        public String GetSerialNumber()
        {
            CSD200Wrapper.CG4PropertyInfo outPropInfo = new CSD200Wrapper.CG4PropertyInfo();
         
            CSD200Wrapper.CG4_Main_GetDeviceInfo(ref outPropInfo);

            return CopyString(outPropInfo.szSerial);
        }

        /// <summary>
        /// Sets the event so a blocked captureFP returns, turns the LED off and returns the abort
        /// call's code.
        /// </summary>
        public int cancelCapture()
        {
            captureCompleteEvent.Set();

            CSD200Wrapper.CG4_Controls_SetLEDs(CSD200Wrapper.CG4LedType.CG4_LED_EXTEND, 0);

            return Convert.ToInt32(CSD200Wrapper.CG4_Capture_Abort());
        }

        /// <summary>
        /// Reverses row order in place by swapping row i with row H-1-i. For W=320, H=480 it makes
        /// 240 swaps, the first between offsets 0 and 153280; with odd H the middle row stays put.
        /// </summary>
        private void FlipRawImageBottomUp(byte[] srcArray, int W, int H)
        {
            int startSrcElement = 0;
            int endSrcElement = (H - 1) * W;

            byte[] tempLine = null;

            for (int i = 0; i < (H / 2); i++)
            {
                tempLine = new byte[W];

                Array.Copy(srcArray, startSrcElement, tempLine, 0, W);
                // The two rows never overlap because the start offset stays below the end offset
                // for every i < H/2.
                Array.Copy(srcArray, endSrcElement, srcArray, startSrcElement, W);
                Array.Copy(tempLine, 0, srcArray, endSrcElement, W);

                startSrcElement += W;
                endSrcElement -= W;
            }
        }

        //Called in callback thread
        private void DeviceConncetedFunc(object Context, bool bIsExist)
        {
            // Only a change from connected to gone sets the event and clears the init flags;
            // repeated absent reports just keep bConnected false. Exceptions are swallowed so none
            // escapes into the native callback thread.
            try
            {
                if (!bIsExist)
                {
                    if (bConnected)
                    {
                        captureCompleteEvent.Set();
                        bExtract_Init = false;
                        bMatch_Init = false;
                    }
                    bConnected = false;
                }
                else
                {	//need to call CG4_Main_Initialize to update bConnected
                    bConnected = true;
                }
            }
            catch (Exception)
            {
            }
        }

        private void UserTakingFuc(Object pContext)
        {
        }

        /// <summary>
        /// Runs on the library's callback thread. It records the image size, copies Width*Height
        /// bytes from the native buffer, flips the rows and signals the event last, so captureFP
        /// only wakes once m_dstArray holds the finished image.
        /// </summary>
        private void UserResultFuc(object pContext, Int32 imageStatus, CSD200Wrapper.ImageData image, CSD200Wrapper.CG4ImageType imageType, Int32 detectedOdbjects)
        {
            try
            {
                CSD200Wrapper.CG4_Controls_Beeper(3);

                m_Width = (int)image.Width;
                m_Height = (int)image.Height;

                // One byte per pixel: a 320x480 image gives 153600 bytes.
                int length = (int)(image.Width * image.Height);

                if (m_dstArray == null)
                    m_dstArray = new byte[length];

                Array.Clear(m_dstArray, 0, m_dstArray.Length);
                Marshal.Copy(image.Buffer, m_dstArray, 0, length);

                CSD200Wrapper.CG4_Controls_SetLEDs(CSD200Wrapper.CG4LedType.CG4_LED_EXTEND, 0);

                // The flip happens before the Set below; signalling first would let the caller
                // read rows still being swapped.
                FlipRawImageBottomUp(m_dstArray, (int)image.Width, (int)image.Height);

                captureCompleteEvent.Set();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Runs InitExtract on every call, whatever bExtract_Init says, and returns what
        /// BioSdk710Wrapper.MaxTemplateSize returns; a negative init result throws
        /// BioSDK710Exception.
        /// </summary>
        private int MaxTemplateSize()
        {
            int inContextLength = 0;
            StringBuilder pDUMMYPATH = new StringBuilder(256);

            int err = BioSdk710Wrapper.InitExtract("", "", inContextLength, pDUMMYPATH);
            if (err < 0)
                throw new BioSDK710Exception(err);

            int templateSize = 0;
            pDUMMYPATH = new StringBuilder(256);

            return BioSdk710Wrapper.MaxTemplateSize(ref templateSize, pDUMMYPATH);
        }

        /// <summary>
        /// Initializes extraction once until a disconnect clears the flag, extracts into a
        /// 2048-byte scratch buffer, then copies out exactly bTempSize bytes. A negative SDK result
        /// is returned with bTemplateData untouched; a size of zero sets bTemplateData to null and
        /// returns 0.
        /// </summary>
        private int ExtractTemplate(Byte[] bImage, int width, int height, ref Byte[] bTemplateData)
        {
            int err = -1;

            //For BioSDK-710, context length set to 0
            int inContextLength = 0;
            StringBuilder pDUMMYPATH = new StringBuilder(256);

            if (!bExtract_Init)
            {
                err = BioSdk710Wrapper.InitExtract("", "", inContextLength, pDUMMYPATH);

                if (err < 0)
                    throw new BioSDK710Exception(err);

                bExtract_Init = true;
            }

            //Max tempalte size is 2K
            Byte[] bTempData = new Byte[2048];
            int bTempSize = 0;
            Byte[] bLocalTD = null;

            pDUMMYPATH = new StringBuilder(256);

            // The SDK call takes height before width, the reverse of this method's own parameters.
            int iRes = BioSdk710Wrapper.ExtractTemplate(bImage, height, width, 197, 197, 0, bTempData, ref bTempSize, pDUMMYPATH);

            if (iRes < 0)
                return iRes;

            if (bTempSize > 0)
            {
                bLocalTD = new Byte[bTempSize];
                Array.Copy(bTempData, bLocalTD, bTempSize);
            }

            bTemplateData = bLocalTD;

            return bTempSize;
        }

        /// <summary>
        /// Initializes matching once per connection, even when a template is null. Either template
        /// null gives false without matching, any non-zero match result throws BioSDK710Exception,
        /// and otherwise the score is checked against MIN_MATCHSCORE.
        /// </summary>
        public bool matchTemplates(Byte[] inReferenceTemplateDataArray, Byte[] inClaimedTemplateDataArray)
        {
            int err = -1;

            //For BioSDK-710, context length set to 0
            int inContextLength = 0;
            StringBuilder pDUMMYPATH = new StringBuilder(256);


            if (!bMatch_Init)
            {
                err = BioSdk710Wrapper.InitMatch("", "", ref inContextLength, pDUMMYPATH);

                if (err < 0)
                    throw new BioSDK710Exception(err);

                bMatch_Init = true;
            }

            bool bRes = false;

            if (inReferenceTemplateDataArray != null && inClaimedTemplateDataArray != null)
            {
                double inOutScore = -1;

                pDUMMYPATH = new StringBuilder(256);

                // The template lengths go to the SDK as unsigned sizes next to the arrays.
                uint inSizeReference = Convert.ToUInt32(inReferenceTemplateDataArray.Length);
                uint inSizeClaimed = Convert.ToUInt32(inClaimedTemplateDataArray.Length);


                int iRes = BioSdk710Wrapper.MatchTemplate(inReferenceTemplateDataArray, inClaimedTemplateDataArray, inSizeReference, inSizeClaimed, ref inOutScore, pDUMMYPATH);


                if (iRes != 0)
                    throw new BioSDK710Exception(iRes);

                if (inOutScore >= CSD200APICodes.MIN_MATCHSCORE)
                    bRes = true;
            }

            return bRes;
        }

    }
}
