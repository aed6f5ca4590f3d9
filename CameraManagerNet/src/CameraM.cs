/*
 * Wraps one native camera pointer and forwards each call straight to the matching Module1
 * function, passing m_Cam as the first argument. Managed enums cross the boundary by plain numeric
 * cast in both directions, so each nested enum here must keep the same values as its native
 * counterpart. Frames come back as new FrameM wrappers or null, and listeners are handed over as
 * their native listener pointer. No member checks m_Cam or validates its arguments, and disposal
 * leaves the native camera untouched, so the manager that created the camera must keep it alive
 * while this wrapper is in use.
 */
namespace CameraManagerNet
{
    using System;
    using System.Runtime.ExceptionServices;
    using System.Runtime.InteropServices;

    public partial class CameraM : IDisposable
    {
        /// <summary>
        /// Raw pointer to the native camera. This wrapper never frees it, and every member
        /// dereferences it without a null check.
        /// </summary>
        internal unsafe CameraLibrary.Camera* m_Cam;

        /// <summary>
        /// Wraps a native camera pointer as it is. No copy is made, so the native object must
        /// outlive this wrapper.
        /// </summary>
        public unsafe CameraM(CameraLibrary.Camera* cam)
        {
            this.m_Cam = cam;
        }

        /// <summary>
        /// Read from the native window on every access rather than cached, so the value follows any
        /// later change to that window.
        /// </summary>
        public unsafe int Width
        {
            get
            {
                // The native Window sits 4 bytes into the Camera object. Both Width and Height
                // depend on that offset matching the native layout.
                return Module1.Window_Width((CameraLibrary.Window*)((byte*)this.m_Cam + 4));
            }
        }

        public unsafe int Height
        {
            get
            {
                return Module1.Window_Height((CameraLibrary.Window*)((byte*)this.m_Cam + 4));
            }
        }

        public unsafe string nameM()
        {
            // Constructing a string over an sbyte pointer copies the native null-terminated bytes
            // into a managed string, so the returned name does not depend on the native buffer
            // afterwards.
            return new string(Module1.Camera_Name(this.m_Cam));
        }

        public unsafe void Start()
        {
            Module1.Camera_Start(this.m_Cam);
        }

        /// <summary>
        /// When TurnNumericOff is true, the numeric display is also turned off as the camera stops.
        /// The parameterless overload always passes true.
        /// </summary>
        public unsafe void Stop(bool TurnNumericOff)
        {
            Module1.Camera_Stop(this.m_Cam, TurnNumericOff);
        }

        public unsafe void Stop()
        {
            Module1.Camera_Stop(this.m_Cam, true);
        }

        public unsafe bool IsCameraRunning()
        {
            return Module1.Camera_IsCameraRunning(this.m_Cam);
        }

        public unsafe void SetNumeric(bool Enabled, int Value)
        {
            // Enabled and Value are forwarded together and neither is kept on the managed side;
            // this class has no getter for the numeric state.
            Module1.Camera_SetNumeric(this.m_Cam, Enabled, Value);
        }

        public unsafe void SetExposure(int Value)
        {
            // Setters here store nothing on the managed side, so reading back through Exposure,
            // Threshold or PrecisionCap asks the native camera each time.
            Module1.Camera_SetExposure(this.m_Cam, Value);
        }

        public unsafe void SetThreshold(int Value)
        {
            Module1.Camera_SetThreshold(this.m_Cam, Value);
        }

        public unsafe void SetPrecisionCap(int Value)
        {
            Module1.Camera_SetPrecisionCap(this.m_Cam, Value);
        }

        public unsafe int GrayscaleDecimation()
        {
            return Module1.Camera_GrayscaleDecimation(this.m_Cam);
        }

        public unsafe int PrecisionCap()
        {
            return Module1.Camera_PrecisionCap(this.m_Cam);
        }

        public unsafe int Exposure()
        {
            return Module1.Camera_Exposure(this.m_Cam);
        }

        public unsafe int Threshold()
        {
            return Module1.Camera_Threshold(this.m_Cam);
        }

        public unsafe CoreM.eVideoModeM VideoType()
        {
            // The native value is cast with no range check, so a value the managed enum lacks
            // comes back as an unnamed eVideoModeM number.
            return (CoreM.eVideoModeM)Module1.Camera_VideoType(this.m_Cam);
        }

        public unsafe float DataRate()
        {
            return Module1.Camera_DataRate(this.m_Cam);
        }

        public unsafe float PacketSize()
        {
            // DataRate and PacketSize pass the native floats through unchanged.
            return Module1.Camera_PacketSize(this.m_Cam);
        }

        public unsafe void SetGrayscaleDecimation(int Value)
        {
            Module1.Camera_SetGrayscaleDecimation(this.m_Cam, Value);
        }

        public unsafe void SendEmptyFrames(bool Enable)
        {
            Module1.Camera_SendEmptyFrames(this.m_Cam, Enable);
        }

        public unsafe void SendInvalidFrames(bool Enable)
        {
            Module1.Camera_SendInvalidFrames(this.m_Cam, Enable);
        }

        public unsafe void SetLateDecompression(bool Enable)
        {
            Module1.Camera_SetLateDecompression(this.m_Cam, Enable);
        }

        public unsafe bool LateDecompression()
        {
            return Module1.Camera_LateDecompression(this.m_Cam);
        }

        public unsafe int Serial()
        {
            // Serial, Model, SubModel, Revision and HardwareInterface return the native ints as
            // they are, with no managed translation.
            return Module1.Camera_Serial(this.m_Cam);
        }

        public unsafe int Model()
        {
            return Module1.Camera_Model(this.m_Cam);
        }

        public unsafe int SubModel()
        {
            return Module1.Camera_SubModel(this.m_Cam);
        }

        public unsafe int Revision()
        {
            return Module1.Camera_Revision(this.m_Cam);
        }

        public unsafe int HardwareInterface()
        {
            return Module1.Camera_HardwareInterface(this.m_Cam);
        }

        public unsafe void SetAGC(bool Enable)
        {
            Module1.Camera_SetAGC(this.m_Cam, Enable);
        }

        public unsafe bool AGC()
        {
            return Module1.Camera_AGC(this.m_Cam);
        }

        public unsafe void SetAEC(bool Enable)
        {
            Module1.Camera_SetAEC(this.m_Cam, Enable);
        }

        public unsafe bool AEC()
        {
            return Module1.Camera_AEC(this.m_Cam);
        }

        public unsafe void SetImagerGain(eImagerGainM ImagerGain)
        {
            // The cast is by number, so Gain_Level0 through Gain_Level7 pass 0 through 7 and must
            // line up with the native eImagerGain order; ImagerGain below casts back the same way.
            Module1.Camera_SetImagerGain(this.m_Cam, (CameraLibrary.eImagerGain)ImagerGain);
        }

        public unsafe eImagerGainM ImagerGain()
        {
            return (eImagerGainM)Module1.Camera_ImagerGain(this.m_Cam);
        }

        public unsafe int LowPowerSetting()
        {
            return Module1.Camera_LowPowerSetting(this.m_Cam);
        }

        public unsafe void SetMJPEGQuality(int Value)
        {
            Module1.Camera_SetMJPEGQuality(this.m_Cam, Value);
        }

        public unsafe bool QuietMode()
        {
            return Module1.Camera_QuietMode(this.m_Cam);
        }

        public unsafe int SwitchState()
        {
            return Module1.Camera_SwitchState(this.m_Cam);
        }

        public unsafe void ResetWindow()
        {
            Module1.Camera_ResetWindow(this.m_Cam);
        }

        public unsafe void SetLED(eStatusLEDsM LED, bool Enable)
        {
            // The flag is cast by number, so a combined value such as GreenStatusLED |
            // CaseStatusLED reaches the native call as 96.
            Module1.Camera_SetLED(this.m_Cam, (CameraLibrary.eStatusLEDs)LED, Enable);
        }

        public unsafe void SetAllLED(eStatusLEDsM LED)
        {
            // Unlike SetLED, no on or off flag is passed; only the eStatusLEDsM value, cast by
            // number, reaches the native call.
            Module1.Camera_SetAllLED(this.m_Cam, (CameraLibrary.eStatusLEDs)LED);
        }

        public unsafe void SetStatusIntensity(int Intensity)
        {
            Module1.Camera_SetStatusIntensity(this.m_Cam, Intensity);
        }

        public unsafe void SetEnableBlockingMask(bool Enabled)
        {
            Module1.Camera_SetEnableBlockingMask(this.m_Cam, Enabled);
        }

        public unsafe bool IsBlockingMaskEnabled()
        {
            return Module1.Camera_IsBlockingMaskEnabled(this.m_Cam);
        }

        public unsafe void AddBlockingRectangle(int X1, int Y1, int X2, int Y2)
        {
            // Corners are forwarded as given, with no ordering or bounds check here;
            // RemoveBlockingRectangle takes its corners the same way.
            Module1.Camera_AddBlockingRectangle(this.m_Cam, X1, Y1, X2, Y2);
        }

        public unsafe void RemoveBlockingRectangle(int X1, int Y1, int X2, int Y2)
        {
            Module1.Camera_RemoveBlockingRectangle(this.m_Cam, X1, Y1, X2, Y2);
        }

        public unsafe void SetBitMaskPixel(int X, int Y, bool Mask)
        {
            Module1.Camera_SetBitMaskPixel(this.m_Cam, X, Y, Mask);
        }

        public unsafe void ClearBlockingMask()
        {
            Module1.Camera_ClearBlockingMask(this.m_Cam);
        }

        /// <summary>
        /// The caller owns the buffer and must size it to hold the mask. BufferSize is passed
        /// through, and the pointer is used unchecked.
        /// </summary>
        public unsafe void GetBlockingMask(IntPtr BufferPtr, int BufferSize)
        {
            // An IntPtr.Zero buffer becomes a null byte pointer and is handed on as such.
            Module1.Camera_GetBlockingMask(this.m_Cam, (byte*)BufferPtr.ToPointer(), BufferSize);
        }

        public unsafe void SetBlockingMask(IntPtr BufferPtr, int BufferSize)
        {
            // The same buffer rules as GetBlockingMask hold here; this wrapper reads nothing from
            // the buffer itself, only the native call does.
            Module1.Camera_SetBlockingMask(this.m_Cam, (byte*)BufferPtr.ToPointer(), BufferSize);
        }

        public unsafe int BlockingMaskWidth()
        {
            // BlockingMaskWidth, BlockingMaskHeight and BlockingGrid come straight from the native
            // camera; this wrapper does not derive a buffer size from them.
            return Module1.Camera_BlockingMaskWidth(this.m_Cam);
        }

        public unsafe int BlockingMaskHeight()
        {
            return Module1.Camera_BlockingMaskHeight(this.m_Cam);
        }

        public unsafe int BlockingGrid()
        {
            return Module1.Camera_BlockingGrid(this.m_Cam);
        }

        public unsafe void SetTextOverlay(bool Enable)
        {
            Module1.Camera_SetTextOverlay(this.m_Cam, Enable);
        }

        public unsafe void SetMarkerOverlay(bool Enable)
        {
            Module1.Camera_SetMarkerOverlay(this.m_Cam, Enable);
        }

        public unsafe bool TextOverlay()
        {
            return Module1.Camera_TextOverlay(this.m_Cam);
        }

        public unsafe bool MarkerOverlay()
        {
            return Module1.Camera_MarkerOverlay(this.m_Cam);
        }

        /// <summary>
        /// The name is copied into an unmanaged ANSI string for the native call, then freed right
        /// after. The native side must not keep the pointer.
        /// </summary>
        public unsafe void SetName(string Name)
        {
            // StringToHGlobalAnsi converts to the system ANSI code page, and a null Name yields
            // IntPtr.Zero, which then reaches the native call as a null pointer.
            IntPtr name = Marshal.StringToHGlobalAnsi(Name);
            Module1.Camera_SetName(this.m_Cam, (sbyte*)name.ToPointer());
            Marshal.FreeHGlobal(name);
        }

        public unsafe bool IsInitilized()
        {
            return Module1.Camera_IsInitilized(this.m_Cam);
        }

        public unsafe bool IsDisconnected()
        {
            return Module1.Camera_IsDisconnected(this.m_Cam);
        }

        public unsafe eCameraStateM State()
        {
            // Cast by number with no range check: Initialized is 6 and Disconnected is 7, so the
            // eCameraStateM order must match the native states.
            return (eCameraStateM)Module1.Camera_State(this.m_Cam);
        }

        public unsafe ConnectionTypesM ConnectionType()
        {
            return (ConnectionTypesM)Module1.Camera_ConnectionType(this.m_Cam);
        }

        public unsafe bool IsVirtual()
        {
            return Module1.Camera_IsVirtual(this.m_Cam);
        }

        public unsafe bool IsCommandQueueEmpty()
        {
            return Module1.Camera_IsCommandQueueEmpty(this.m_Cam);
        }

        /// <summary>
        /// Passes the listener's native pointer, so the CameraListenerM must stay alive while it is
        /// attached.
        /// </summary>
        public unsafe void AttachListener(CameraListenerM Listener)
        {
            // The listener's pointer is reinterpreted as the native base listener type with no
            // offset, so the native base must sit at the start of the listener block.
            Module1.Camera_AttachListener(this.m_Cam, (CameraLibrary.cCameraListener*)Listener.m_Listener);
        }

        public unsafe void RemoveListener(CameraListenerM Listener)
        {
            // The same CameraListenerM must be passed as was attached, since only its native
            // pointer reaches the call.
            Module1.Camera_RemoveListener(this.m_Cam, (CameraLibrary.cCameraListener*)Listener.m_Listener);
        }

        public unsafe void SetLLDPDetection(eLLDPDetectionM Detection)
        {
            Module1.Camera_SetLLDPDetection(this.m_Cam, (CameraLibrary.Camera.eLLDPDetection)Detection);
        }

        public unsafe eLLDPDetectionM LLDPDetection()
        {
            return (eLLDPDetectionM)Module1.Camera_LLDPDetection(this.m_Cam);
        }

        /// <summary>
        /// Returns null when no frame is ready. Callers must check for null before use.
        /// </summary>
        public unsafe FrameM GetFrame()
        {
            // Each non-null pointer gets a fresh FrameM, so two calls never share a wrapper object
            // even if they return the same native frame.
            CameraLibrary.Frame* frame = Module1.Camera_GetFrame(this.m_Cam);
            if (frame != null)
            {
                return new FrameM(frame);
            }
            return null;
        }

        /// <summary>
        /// Like GetFrame, this yields null when the native side has no frame.
        /// </summary>
        public unsafe FrameM GetLatestFrame()
        {
            // GetLatestFrame differs from GetFrame only in which native function it calls; the
            // null handling and wrapping are the same.
            CameraLibrary.Frame* frame = Module1.Camera_GetLatestFrame(this.m_Cam);
            if (frame != null)
            {
                return new FrameM(frame);
            }
            return null;
        }

        /// <summary>
        /// Both branches free handles. Neither one touches m_Cam, so disposing a CameraM leaves the
        /// native camera alone.
        /// </summary>
        [HandleProcessCorruptedStateExceptions]
        protected virtual void Dispose(bool disposing)
        {
            if (disposing)
            {
                // Both helpers have empty bodies, so either branch does nothing and repeated
                // Dispose calls are harmless.
                this.FreeResourceHandle();
            }
            else
            {
                this.FreeGCHandles();
            }
        }

        public void Dispose()
        {
            this.Dispose(true);
            // SuppressFinalize keeps any finalizer from running Dispose(false) after an explicit
            // Dispose.
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Values are positional: NoConnection is 0 and TestPattern is 5, while
        /// ConnectionTypeCount, at 6, counts the real types rather than naming one.
        /// </summary>
        public enum ConnectionTypesM
        {
            NoConnection,
            USB,
            File,
            Memory,
            Ethernet,
            TestPattern,
            ConnectionTypeCount
        }

        public enum eCameraStateM
        {
            Uninitialized,
            InitializingDevice,
            InitializingCamera,
            Initializing,
            WaitingForChildDevices,
            WaitingForDeviceInitialization,
            Initialized,
            Disconnected,
            Shutdown
        }

        public enum eImagerGainM
        {
            Gain_Level0,
            Gain_Level1,
            Gain_Level2,
            Gain_Level3,
            Gain_Level4,
            Gain_Level5,
            Gain_Level6,
            Gain_Level7
        }

        public enum eLLDPDetectionM
        {
            /// <summary>
            /// LLDP_Automatic is 0 and LLDP_Override is 1; SetLLDPDetection and LLDPDetection cast
            /// these by number to and from the native enum.
            /// </summary>
            LLDP_Automatic,
            LLDP_Override
        }

        /// <summary>
        /// These are bit flags whose values repeat across camera families. For example,
        /// RedStatusLED, LeftRedStatusLED and SNAV4FrontRedStatusLED are all 16, so converting a
        /// value back to a name is ambiguous.
        /// </summary>
        public enum eStatusLEDsM
        {
            GreenStatusLED = 32,
            RedStatusLED = 16,
            CaseStatusLED = 64,
            IlluminationLED = 128,
            LeftRedStatusLED = 16,
            LeftGreenStatusLED = 32,
            /// <summary>
            /// The right-side LEDs use bits 1 and 2, and AimAssistLED uses 256, values no other
            /// member shares, so these convert back to a single name.
            /// </summary>
            RightRedStatusLED = 1,
            RightGreenStatusLED = 2,
            SNAV4FrontRedStatusLED = 16,
            SNAV4FrontGreenStatusLED = 32,
            SNAV4BottomStatusLED = 64,
            AimAssistLED = 256
        }
    }
}
