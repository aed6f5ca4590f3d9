/*
 * Exposes a native vector-processing settings block through properties that read and write raw
 * bytes at fixed offsets. The internal constructor borrows a block, as
 * ModuleVectorProcessingM.Settings does, so property writes go straight into that module's
 * settings, while the public constructor allocates and owns one. m_Owned decides whether Dispose
 * frees the pointer.
 */
namespace CameraManagerNet
{
    using System;
    using System.Runtime.ExceptionServices;
    using System.Runtime.InteropServices;

    public class VectorProcessingSettingsM : IDisposable
    {
        internal unsafe CameraLibrary.cVectorProcessingSettings* m_VectorProcessingSettings;
        /// <summary>
        /// False for borrowed blocks, so Dispose leaves them alone.
        /// </summary>
        private bool m_Owned;

        internal unsafe VectorProcessingSettingsM(CameraLibrary.cVectorProcessingSettings* settings)
        {
            this.m_VectorProcessingSettings = settings;
        }

        /// <summary>
        /// Owns a zeroed native settings block of its own, which Dispose frees.
        /// </summary>
        public unsafe VectorProcessingSettingsM()
        {
            // AllocHGlobal memory is not zeroed, so the next line assigns a default struct to set
            // every field to zero: Arrangement reads 0 and both flags read false.
            this.m_VectorProcessingSettings = (CameraLibrary.cVectorProcessingSettings*)Marshal.AllocHGlobal(sizeof(CameraLibrary.cVectorProcessingSettings));
            *this.m_VectorProcessingSettings = new CameraLibrary.cVectorProcessingSettings();
            this.m_Owned = true;
        }

        public unsafe int Arrangement
        {
            get
            {
                // Slot 72 of the floats is byte offset 288, where an int is stored.
                return *(int*)((float*)this.m_VectorProcessingSettings + 72);
            }
            set
            {
                *(int*)((float*)this.m_VectorProcessingSettings + 72) = value;
            }
        }

        /// <summary>
        /// Getters treat any nonzero byte as true; setters store the bool as a single byte.
        /// </summary>
        public unsafe bool ShowPivotPoint
        {
            [return: MarshalAs(UnmanagedType.U1)]
            get
            {
                // ShowPivotPoint is one byte at offset 3. ShowProcessed is one byte at offset 1.
                return *((byte*)this.m_VectorProcessingSettings + 3) != 0;
            }
            [param: MarshalAs(UnmanagedType.U1)]
            set
            {
                *(bool*)((byte*)this.m_VectorProcessingSettings + 3) = value;
            }
        }

        public unsafe bool ShowProcessed
        {
            [return: MarshalAs(UnmanagedType.U1)]
            get
            {
                return *((byte*)this.m_VectorProcessingSettings + 1) != 0;
            }
            [param: MarshalAs(UnmanagedType.U1)]
            set
            {
                *(bool*)((byte*)this.m_VectorProcessingSettings + 1) = value;
            }
        }

        [HandleProcessCorruptedStateExceptions]
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (this.m_Owned)
            {
                Marshal.FreeHGlobal((IntPtr)this.m_VectorProcessingSettings);
                // Nulling the pointer and clearing m_Owned together keep a repeated Dispose from
                // freeing the block twice.
                this.m_VectorProcessingSettings = null;
                this.m_Owned = false;
            }
        }

        public void Dispose()
        {
            this.Dispose(true);
            GC.SuppressFinalize(this);
        }
    }
}
