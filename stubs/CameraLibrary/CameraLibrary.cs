// Stand-in for the infrared camera's native SDK: the CameraLibrary types that CameraManagerNet
// uses, laid out so the wrapper's fixed offsets land on their fields. See Module1.cs.
using System;
using System.Runtime.InteropServices;

namespace CameraLibrary
{
    public delegate void Callback();

    public enum eImagerGain { Gain_Level0, Gain_Level1, Gain_Level2, Gain_Level3, Gain_Level4, Gain_Level5, Gain_Level6, Gain_Level7 }

    [Flags]
    public enum eStatusLEDs { RightRedStatusLED = 1, RightGreenStatusLED = 2, RedStatusLED = 16, GreenStatusLED = 32, CaseStatusLED = 64, IlluminationLED = 128, AimAssistLED = 256 }

    public struct Window
    {
        internal int Width, Height;
    }

    /// <summary>
    /// Settings are kept here, per camera. CameraM reads the Window 4 bytes into the camera.
    /// </summary>
    [StructLayout(LayoutKind.Sequential)]
    public unsafe struct Camera
    {
        public enum eLLDPDetection { LLDP_Automatic, LLDP_Override }

        internal int Serial;
        internal Window Window;
        internal int State, VideoType, Exposure, Threshold, PrecisionCap, GrayscaleDecimation, MJPEGQuality, LEDs, StatusIntensity, NumericValue, FrameID, LastPacket;
        internal eImagerGain ImagerGain;
        internal eLLDPDetection LLDPDetection;
        internal bool Running, Numeric, SendEmptyFrames, SendInvalidFrames, LateDecompression, AGC, AEC, BlockingMask, TextOverlay, MarkerOverlay;
        internal long StartTicks, Bytes;
        internal sbyte* Name;
        internal fixed byte Mask[Module1.MaskWidth * Module1.MaskHeight];
    }

    public unsafe struct CameraManager
    {
        internal Camera* Found;
    }

    /// <summary>
    /// Function pointers (to void()) that the manager calls when a camera connects, goes away or is
    /// initialized.
    /// </summary>
    public struct CameraManagerListener
    {
        public IntPtr CameraConnected, CameraRemoved, CameraInitialized;
    }

    /// <summary>
    /// Function pointers (to void()) that a camera calls for each new frame, an overflow or a button.
    /// </summary>
    public struct cCameraListener
    {
        public IntPtr FrameAvailable, FrameOverflow, ButtonPressed;
    }

    public struct cCameraModule
    {
    }

    /// <summary>
    /// One marker: its centre, its area in pixels, and the bounds of a round dot of that area.
    /// </summary>
    public struct cObject
    {
        private float x, y, area;
        private int left, top, right, bottom;

        public cObject(float X, float Y, float Area)
        {
            float radius = (float)Math.Sqrt(Area / Math.PI);
            x = X; y = Y; area = Area;
            left = (int)Math.Floor(X - radius); right = (int)Math.Ceiling(X + radius);
            top = (int)Math.Floor(Y - radius); bottom = (int)Math.Ceiling(Y + radius);
        }

        public float X() => x;
        public float Y() => y;
        public float Area() => area;
        public int Left() => left;
        public int Right() => right;
        public int Top() => top;
        public int Bottom() => bottom;
        public int Width() => right - left;
        public int Height() => bottom - top;
    }

    /// <summary>
    /// An object-mode frame in unmanaged memory; its objects are freed with it on Release.
    /// </summary>
    public unsafe struct Frame
    {
        internal int ID, Type, Quality, Count, FrameWidth, FrameHeight;
        internal double Time;
        internal ulong Ticks;
        internal cObject* Objects;

        public void Release()
        {
            Marshal.FreeHGlobal((IntPtr)Objects);
            fixed (Frame* self = &this)
            {
                Marshal.FreeHGlobal((IntPtr)self);
            }
        }

        public cObject* Object(int index) => index >= 0 && index < Count ? Objects + index : null;
        public int Width() => FrameWidth;
        public int Height() => FrameHeight;
        public int Left() => 0;
        public int Top() => 0;
        public int Right() => FrameWidth;
        public int Bottom() => FrameHeight;
        public float Scale() => 1;
        public double TimeStamp() => Time;
        public int ObjectCount() => Count;
        public int FrameID() => ID;
        public int FrameType() => Type;
        public int MJPEGQuality() => Quality;
        public bool IsInvalid() => false;
        public bool IsEmpty() => Count == 0;
        public bool IsGrayscale() => false;
        public bool IsSynchInfoValid() => false;
        public bool IsTimeCodeValid() => false;
        public bool IsExternalLocked() => false;
        public bool IsRecording() => false;
        public double HardwareTimeStampValue() => (double)Ticks / HardwareTimeFreq();
        public ulong HardwareTimeStamp() => Ticks;
        public bool IsHardwareTimeStamp() => true;
        public uint HardwareTimeFreq() => (uint)System.Diagnostics.Stopwatch.Frequency;
        public bool MasterTimingDevice() => true;
        public int CompressedImageSize() => 0;
        public int CompressedImage(byte* buffer, int bufferSize) => 0;
        public byte* GetGrayscaleData() => null;
        public int GetGrayscaleDataSize() => 0;
        public void SetObjectCount(int count) => Count = Math.Max(0, Math.Min(count, Count));

        public void RemoveObject(int index)
        {
            for (int i = index; i < Count - 1; i++)
            {
                Objects[i] = Objects[i + 1];
            }
            Count--;
        }

        /// <summary>
        /// Clears the buffer and draws each object as a filled dot (every byte of a pixel 255),
        /// scaled from the frame to width by height.
        /// </summary>
        public void Rasterize(uint width, uint height, uint span, uint bitsPerPixel, sbyte* buffer)
        {
            byte* pixels = (byte*)buffer;
            uint bytes = Math.Max(1, bitsPerPixel / 8);
            float scaleX = (float)width / FrameWidth, scaleY = (float)height / FrameHeight;
            for (long i = 0; i < (long)span * height; i++)
            {
                pixels[i] = 0;
            }
            for (int n = 0; n < Count; n++)
            {
                float cx = Objects[n].X() * scaleX, cy = Objects[n].Y() * scaleY;
                float r = Math.Max(1, (float)Math.Sqrt(Objects[n].Area() / Math.PI) * scaleX);
                for (int y = Math.Max(0, (int)(cy - r)); y < Math.Min((int)height, (int)(cy + r) + 1); y++)
                    for (int x = Math.Max(0, (int)(cx - r)); x < Math.Min((int)width, (int)(cx + r) + 1); x++)
                        if ((x + 0.5f - cx) * (x + 0.5f - cx) + (y + 0.5f - cy) * (y + 0.5f - cy) <= r * r)
                            for (uint b = 0; b < bytes; b++)
                                pixels[y * span + x * bytes + b] = 255;
            }
        }
    }

    public unsafe struct Bitmap
    {
        public enum ColorDepth { EightBit = 8, SixteenBit = 16, TwentyFourBit = 24, ThirtyTwoBit = 32 }

        internal int PixelWidth, PixelHeight, ByteSpan;
        internal ColorDepth Depth;
        internal byte* Bits;

        public Bitmap(int pixelWidth, int pixelHeight, int byteSpan, ColorDepth colorDepth, byte* bits)
        {
            PixelWidth = pixelWidth; PixelHeight = pixelHeight; ByteSpan = byteSpan; Depth = colorDepth; Bits = bits;
        }
    }

    public static class Core
    {
        public unsafe struct DistortionModel
        {
            public bool Distort;
            public double LensCenterX, LensCenterY, HorizontalFocalLength, VerticalFocalLength, KC1, KC2, KC3;
            public fixed double Tangential[2];
        }
    }

    /// <summary>
    /// Offsets as VectorSettingsM reads them.
    /// </summary>
    [StructLayout(LayoutKind.Explicit)]
    public struct cVectorSettings
    {
        [FieldOffset(0)] public bool Enabled;
        [FieldOffset(8)] public double Distance12;
        [FieldOffset(16)] public double Distance13;
        [FieldOffset(24)] public double Distance23;
        [FieldOffset(32)] public double ImagerWidth;
        [FieldOffset(40)] public double ImagerHeight;
        [FieldOffset(48)] public double ImagerFocalLength;
        [FieldOffset(56)] public double PrincipalX;
        [FieldOffset(64)] public double PrincipalY;
        [FieldOffset(72)] public int PixelWidth;
        [FieldOffset(76)] public int PixelHeight;
        [FieldOffset(80)] public double PivotX;
        [FieldOffset(88)] public double PivotY;
        [FieldOffset(96)] public double PivotZ;
        [FieldOffset(104)] public double RotateYaw;
        [FieldOffset(112)] public double RotatePitch;
        [FieldOffset(120)] public double RotateRoll;
        [FieldOffset(128)] public bool TrueView;
        [FieldOffset(132)] public int Arrangement;
        [FieldOffset(136)] public int Display2DMarkers;
    }

    /// <summary>
    /// Offsets as VectorProcessingSettingsM reads them.
    /// </summary>
    [StructLayout(LayoutKind.Explicit)]
    public struct cVectorProcessingSettings
    {
        [FieldOffset(1)] public bool ShowProcessed;
        [FieldOffset(3)] public bool ShowPivotPoint;
        [FieldOffset(288)] public int Arrangement;
    }

    public struct cModuleVector
    {
        internal cVectorSettings Settings;
        internal int MarkerCount;
    }

    public struct cModuleVectorProcessing
    {
        internal cVectorProcessingSettings Settings;
        internal int MarkerCount;
    }
}
