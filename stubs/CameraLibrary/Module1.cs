// Stand-in for the infrared camera's native SDK: the Module1 functions that CameraManagerNet calls.
// One virtual camera, present while the environment variable TRACKSKULL_CAMERA_FILE names a text
// file of marker positions in a 640x480 imager: one frame a line, markers separated by spaces, each
// "x,y" or "x,y,area"; lines starting with # are skipped. Each frame fetched while the camera runs
// takes the next line, the last line repeats, and a rewritten file is read again from its start.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using CameraLibrary;

public static unsafe class Module1
{
    public const int BlockingGrid = 8, MaskWidth = 640 / BlockingGrid, MaskHeight = 480 / BlockingGrid;
    private const int Initialized = 6, Disconnected = 7, Shutdown = 8, ObjectMode = 2, FileConnection = 2;
    private static CameraManager* manager;
    private static readonly List<IntPtr> managerListeners = new List<IntPtr>(), cameraListeners = new List<IntPtr>();
    private static string markerFile;
    private static DateTime markerStamp;
    private static string[] markerLines;
    private static int nextLine;

    private static T* New<T>(T value) where T : unmanaged
    {
        T* p = (T*)Marshal.AllocHGlobal(sizeof(T));
        *p = value;
        return p;
    }

    private static void Notify(List<IntPtr> listeners, Func<IntPtr, IntPtr> callback)
    {
        foreach (IntPtr listener in listeners.ToArray())
        {
            Call(callback(listener));
        }
    }

    // Mono hands back the caller's own delegate for a pointer made from one, whatever its type.
    private static void Call(IntPtr function) => Marshal.GetDelegateForFunctionPointer(function, typeof(Callback)).DynamicInvoke();

    private static bool Present(CameraManager* m) => m->Found != null && m->Found->State == Initialized;

    /// <summary>
    /// Connects the camera when the marker file appears and removes it when the file goes away,
    /// telling the registered listeners.
    /// </summary>
    private static Camera* Find(CameraManager* m)
    {
        string path = Environment.GetEnvironmentVariable("TRACKSKULL_CAMERA_FILE");
        bool found = !string.IsNullOrEmpty(path) && File.Exists(path);
        if (found && path != markerFile)
        {
            markerFile = path;
            markerStamp = default(DateTime);
        }
        if (found && !Present(m))
        {
            if (m->Found == null)
            {
                m->Found = New(new Camera { Serial = 1, Window = new Window { Width = 640, Height = 480 }, VideoType = ObjectMode, Name = (sbyte*)Marshal.StringToHGlobalAnsi("Virtual Camera") });
            }
            m->Found->State = Initialized;
            Notify(managerListeners, l => ((CameraManagerListener*)l)->CameraConnected);
            Notify(managerListeners, l => ((CameraManagerListener*)l)->CameraInitialized);
        }
        else if (!found && Present(m))
        {
            Remove(m, Disconnected);
        }
        return found ? m->Found : null;
    }

    private static void Remove(CameraManager* m, int state)
    {
        m->Found->State = state;
        m->Found->Running = false;
        Notify(managerListeners, l => ((CameraManagerListener*)l)->CameraRemoved);
    }

    /// <summary>
    /// Makes the next frame from the marker file, or null while the camera is stopped.
    /// </summary>
    private static Frame* NextFrame(Camera* c)
    {
        if (!c->Running || !File.Exists(markerFile))
        {
            return null;
        }
        if (File.GetLastWriteTimeUtc(markerFile) != markerStamp)
        {
            markerStamp = File.GetLastWriteTimeUtc(markerFile);
            markerLines = File.ReadAllLines(markerFile).Where(l => !l.StartsWith("#")).ToArray();
            nextLine = 0;
        }
        string[] markers = markerLines.Length == 0 ? new string[0] : markerLines[nextLine].Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
        nextLine = Math.Min(nextLine + 1, markerLines.Length - 1);
        long ticks = Stopwatch.GetTimestamp();
        Frame* f = New(new Frame { ID = ++c->FrameID, Type = c->VideoType, Quality = c->MJPEGQuality, Count = markers.Length, FrameWidth = c->Window.Width, FrameHeight = c->Window.Height, Time = (double)(ticks - c->StartTicks) / Stopwatch.Frequency, Ticks = (ulong)ticks, Objects = (cObject*)Marshal.AllocHGlobal(sizeof(cObject) * markers.Length) });
        for (int i = 0; i < markers.Length; i++)
        {
            float[] v = markers[i].Split(',').Select(s => float.Parse(s, CultureInfo.InvariantCulture)).ToArray();
            f->Objects[i] = new cObject(v[0], v[1], v.Length > 2 ? v[2] : 9);
        }
        c->LastPacket = sizeof(cObject) * markers.Length;
        c->Bytes += c->LastPacket;
        // FrameAvailable listeners hear of a frame only when a fetch builds one here, unlike the
        // SDK, whose camera calls them as frames arrive, fetched or not.
        Notify(cameraListeners, l => ((cCameraListener*)l)->FrameAvailable);
        return f;
    }

    private static void Block(Camera* c, int X1, int Y1, int X2, int Y2, bool Mask)
    {
        for (int y = Math.Max(0, Y1 / BlockingGrid); y <= Math.Min(MaskHeight - 1, Y2 / BlockingGrid); y++)
            for (int x = Math.Max(0, X1 / BlockingGrid); x <= Math.Min(MaskWidth - 1, X2 / BlockingGrid); x++)
                c->Mask[y * MaskWidth + x] = Mask ? (byte)1 : (byte)0;
    }

    public static CameraManager* CameraManager_X() => manager != null ? manager : (manager = New(new CameraManager()));
    public static bool CameraManager_WaitForInitialization(CameraManager* m) => Find(m) != null;
    public static Camera* CameraManager_GetCamera(CameraManager* m) => Find(m);

    public static void CameraManager_RegisterListener(CameraManager* m, CameraManagerListener* listener)
    {
        Find(m);
        managerListeners.Add((IntPtr)listener);
        if (Present(m))
        {
            Call(listener->CameraConnected);
            Call(listener->CameraInitialized);
        }
    }

    public static void CameraManager_UnregisterListener(CameraManager* m, CameraManagerListener* listener) => managerListeners.Remove((IntPtr)listener);

    public static void CameraManager_Shutdown(CameraManager* m)
    {
        if (Present(m))
        {
            Remove(m, Shutdown);
        }
        managerListeners.Clear();
        cameraListeners.Clear();
    }

    public static int Window_Width(Window* w) => w->Width;
    public static int Window_Height(Window* w) => w->Height;

    public static sbyte* Camera_Name(Camera* c) => c->Name;

    public static void Camera_SetName(Camera* c, sbyte* Name)
    {
        Marshal.FreeHGlobal((IntPtr)c->Name);
        c->Name = (sbyte*)Marshal.StringToHGlobalAnsi(new string(Name));
    }

    public static void Camera_Start(Camera* c)
    {
        c->Running = true;
        c->StartTicks = Stopwatch.GetTimestamp();
        c->Bytes = 0;
    }

    public static void Camera_Stop(Camera* c, bool TurnNumericOff)
    {
        c->Running = false;
        c->Numeric &= !TurnNumericOff;
    }

    public static bool Camera_IsCameraRunning(Camera* c) => c->Running;
    public static Frame* Camera_GetFrame(Camera* c) => NextFrame(c);
    /// <summary>
    /// Both calls take the next line of the marker file and count as a fetch, unlike the SDK, where
    /// GetLatestFrame drops any queued frames and returns the newest one.
    /// </summary>
    public static Frame* Camera_GetLatestFrame(Camera* c) => NextFrame(c);
    public static void Camera_AttachListener(Camera* c, cCameraListener* Listener) => cameraListeners.Add((IntPtr)Listener);
    public static void Camera_RemoveListener(Camera* c, cCameraListener* Listener) => cameraListeners.Remove((IntPtr)Listener);

    public static void Camera_SetNumeric(Camera* c, bool Enabled, int Value)
    {
        c->Numeric = Enabled;
        c->NumericValue = Value;
    }

    public static void Camera_SetExposure(Camera* c, int Value) => c->Exposure = Value;
    public static int Camera_Exposure(Camera* c) => c->Exposure;
    public static void Camera_SetThreshold(Camera* c, int Value) => c->Threshold = Value;
    public static int Camera_Threshold(Camera* c) => c->Threshold;
    public static void Camera_SetPrecisionCap(Camera* c, int Value) => c->PrecisionCap = Value;
    public static int Camera_PrecisionCap(Camera* c) => c->PrecisionCap;
    public static void Camera_SetGrayscaleDecimation(Camera* c, int Value) => c->GrayscaleDecimation = Value;
    public static int Camera_GrayscaleDecimation(Camera* c) => c->GrayscaleDecimation;
    public static int Camera_VideoType(Camera* c) => c->VideoType;
    public static float Camera_DataRate(Camera* c) => c->Bytes * (float)Stopwatch.Frequency / Math.Max(1, Stopwatch.GetTimestamp() - c->StartTicks);
    public static float Camera_PacketSize(Camera* c) => c->LastPacket;
    public static void Camera_SendEmptyFrames(Camera* c, bool Enable) => c->SendEmptyFrames = Enable;
    public static void Camera_SendInvalidFrames(Camera* c, bool Enable) => c->SendInvalidFrames = Enable;
    public static void Camera_SetLateDecompression(Camera* c, bool Enable) => c->LateDecompression = Enable;
    public static bool Camera_LateDecompression(Camera* c) => c->LateDecompression;
    public static int Camera_Serial(Camera* c) => c->Serial;

    // The virtual camera's identity: no real model, on a file connection, with no switch,
    // no quiet or low-power mode, and commands applied at once.
    public static int Camera_Model(Camera* c) => 0;
    public static int Camera_SubModel(Camera* c) => 0;
    public static int Camera_Revision(Camera* c) => 0;
    public static int Camera_HardwareInterface(Camera* c) => FileConnection;
    public static int Camera_LowPowerSetting(Camera* c) => 0;
    public static bool Camera_QuietMode(Camera* c) => false;
    public static int Camera_SwitchState(Camera* c) => 0;
    public static bool Camera_IsCommandQueueEmpty(Camera* c) => true;
    public static bool Camera_IsVirtual(Camera* c) => true;
    public static int Camera_ConnectionType(Camera* c) => FileConnection;

    public static void Camera_SetAGC(Camera* c, bool Enable) => c->AGC = Enable;
    public static bool Camera_AGC(Camera* c) => c->AGC;
    public static void Camera_SetAEC(Camera* c, bool Enable) => c->AEC = Enable;
    public static bool Camera_AEC(Camera* c) => c->AEC;
    public static void Camera_SetImagerGain(Camera* c, eImagerGain ImagerGain) => c->ImagerGain = ImagerGain;
    public static eImagerGain Camera_ImagerGain(Camera* c) => c->ImagerGain;
    public static void Camera_SetMJPEGQuality(Camera* c, int Value) => c->MJPEGQuality = Value;
    public static void Camera_ResetWindow(Camera* c) => c->Window = new Window { Width = 640, Height = 480 };
    public static void Camera_SetLED(Camera* c, eStatusLEDs LED, bool Enable) => c->LEDs = Enable ? c->LEDs | (int)LED : c->LEDs & ~(int)LED;
    public static void Camera_SetAllLED(Camera* c, eStatusLEDs LED) => c->LEDs = (int)LED;
    public static void Camera_SetStatusIntensity(Camera* c, int Intensity) => c->StatusIntensity = Intensity;
    public static void Camera_SetEnableBlockingMask(Camera* c, bool Enabled) => c->BlockingMask = Enabled;
    public static bool Camera_IsBlockingMaskEnabled(Camera* c) => c->BlockingMask;
    public static void Camera_AddBlockingRectangle(Camera* c, int X1, int Y1, int X2, int Y2) => Block(c, X1, Y1, X2, Y2, true);
    public static void Camera_RemoveBlockingRectangle(Camera* c, int X1, int Y1, int X2, int Y2) => Block(c, X1, Y1, X2, Y2, false);
    public static void Camera_SetBitMaskPixel(Camera* c, int X, int Y, bool Mask) => c->Mask[Y * MaskWidth + X] = Mask ? (byte)1 : (byte)0;
    public static void Camera_ClearBlockingMask(Camera* c) => Block(c, 0, 0, 639, 479, false);

    public static void Camera_GetBlockingMask(Camera* c, byte* Buffer, int BufferSize)
    {
        for (int i = 0; i < Math.Min(BufferSize, MaskWidth * MaskHeight); i++)
        {
            Buffer[i] = c->Mask[i];
        }
    }

    public static void Camera_SetBlockingMask(Camera* c, byte* Buffer, int BufferSize)
    {
        for (int i = 0; i < Math.Min(BufferSize, MaskWidth * MaskHeight); i++)
        {
            c->Mask[i] = Buffer[i];
        }
    }

    public static int Camera_BlockingMaskWidth(Camera* c) => MaskWidth;
    public static int Camera_BlockingMaskHeight(Camera* c) => MaskHeight;
    public static int Camera_BlockingGrid(Camera* c) => BlockingGrid;
    public static void Camera_SetTextOverlay(Camera* c, bool Enable) => c->TextOverlay = Enable;
    public static void Camera_SetMarkerOverlay(Camera* c, bool Enable) => c->MarkerOverlay = Enable;
    public static bool Camera_TextOverlay(Camera* c) => c->TextOverlay;
    public static bool Camera_MarkerOverlay(Camera* c) => c->MarkerOverlay;
    public static bool Camera_IsInitilized(Camera* c) => c->State == Initialized;
    public static bool Camera_IsDisconnected(Camera* c) => c->State == Disconnected;
    public static int Camera_State(Camera* c) => c->State;
    public static void Camera_SetLLDPDetection(Camera* c, Camera.eLLDPDetection Detection) => c->LLDPDetection = Detection;
    public static Camera.eLLDPDetection Camera_LLDPDetection(Camera* c) => c->LLDPDetection;

    public static cModuleVector* cModuleVector_Create() => New(new cModuleVector());
    public static cVectorSettings* cModuleVector_Settings(cModuleVector* v) => &v->Settings;
    public static void cModuleVector_SetSettings(cModuleVector* v, cVectorSettings* Settings) => v->Settings = *Settings;
    public static void cModuleVector_BeginFrame(cModuleVector* v) => v->MarkerCount = 0;
    /// <summary>
    /// Only the call is counted: the position, size and imager size are ignored, unlike the SDK,
    /// which keeps the marker data for the vector calculation.
    /// </summary>
    public static void cModuleVector_PushMarkerData(cModuleVector* v, float X, float Y, float Size, int Width, int Height) => v->MarkerCount++;

    // Nothing that CameraManagerNet reads back comes out of the calculation.
    public static void cModuleVector_Calculate(cModuleVector* v)
    {
    }

    public static int cModuleVector_MarkerCount(cModuleVector* v) => v->MarkerCount;
    public static cModuleVectorProcessing* cModuleVectorProcessing_Create() => New(new cModuleVectorProcessing());
    public static cVectorProcessingSettings* cModuleVectorProcessing_Settings(cModuleVectorProcessing* p) => &p->Settings;
    /// <summary>
    /// Only the marker count passes over, unlike the SDK, where the processing module takes the
    /// vector module's results.
    /// </summary>
    public static void cModuleVectorProcessing_PushData(cModuleVectorProcessing* p, cModuleVector* v) => p->MarkerCount = v->MarkerCount;
    public static int cModuleVectorProcessing_MarkerCount(cModuleVectorProcessing* p) => p->MarkerCount;
}
