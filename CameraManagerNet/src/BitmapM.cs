/*
 * Gives managed code a native bitmap that is built in place inside an unmanaged block, either with
 * no pixel pointer or over a buffer the caller supplies. The pointer is private, and nothing in
 * this class reads it back.
 */
using System;
using System.Runtime.InteropServices;

namespace CameraManagerNet {
    /// <summary>
    /// Holds a native bitmap struct in unmanaged memory from AllocHGlobal, freed when the instance
    /// is finalized.
    /// </summary>
    public unsafe class BitmapM {
        private CameraLibrary.Bitmap* m_Bitmap;
        public enum ColorDepthM {
          EightBit = 8,
          SixteenBit = 16,
          TwentyFourBit = 24,
          ThirtyTwoBit = 32,
        };

        /// <summary>
        /// Passes null as the pixel pointer to the native constructor. cd is cast by its number, so
        /// TwentyFourBit passes 24.
        /// </summary>
        public BitmapM(int pixelWidth, int pixelHeight, int byteSpan, BitmapM.ColorDepthM cd){
            CameraLibrary.Bitmap* bitmap = (CameraLibrary.Bitmap*)Marshal.AllocHGlobal(sizeof(CameraLibrary.Bitmap));
            try {
                *bitmap = new CameraLibrary.Bitmap(pixelWidth, pixelHeight, byteSpan, (CameraLibrary.Bitmap.ColorDepth)cd,null);
            } catch {
                // If the native constructor throws, the block is freed before the exception is
                // rethrown, and m_Bitmap is never set.
                Marshal.FreeHGlobal((IntPtr)bitmap);
                throw;
            }
            m_Bitmap = bitmap;
        }

        /// <summary>
        /// pbits is turned into a raw byte pointer and handed straight to the native constructor.
        /// This class does not free that buffer.
        /// </summary>
        public BitmapM(int pixelWidth, int pixelHeight, int byteSpan, BitmapM.ColorDepthM cd,IntPtr pbits){
            CameraLibrary.Bitmap* bitmap = (CameraLibrary.Bitmap*)Marshal.AllocHGlobal(sizeof(CameraLibrary.Bitmap));
            try {
                *bitmap = new CameraLibrary.Bitmap(pixelWidth, pixelHeight, byteSpan, (CameraLibrary.Bitmap.ColorDepth)cd,(byte*)pbits.ToPointer());
            } catch {
                Marshal.FreeHGlobal((IntPtr)bitmap);
                throw;
            }
            m_Bitmap = bitmap;
        }

        ~BitmapM(){
            // Frees only the struct's own block. No call is made on the struct first, and the
            // pbits memory is left alone.
            Marshal.FreeHGlobal((IntPtr)m_Bitmap);
        }
    }
}
