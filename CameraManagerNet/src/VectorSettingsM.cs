/*
 * Gives managed code typed read and write access to one native vector settings block through a
 * single raw pointer. Each property casts that pointer to double* and indexes an 8-byte slot, or
 * to byte* or int* for the fields that are not doubles, so the code itself fixes the native
 * layout. That layout is a bool at byte 0, doubles at 8 to 64, ints at 72 and 76, doubles at 80 to
 * 120, a bool at 128 and ints at 132 and 136. Nothing is copied, so two wrappers over the same
 * pointer see each other's writes, and the block must stay allocated for as long as any property
 * is used.
 */
namespace CameraManagerNet
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// A view over native settings memory. Every property reads or writes directly at a fixed
    /// offset, so changes apply at once, and this wrapper never owns or frees the memory.
    /// </summary>
    public class VectorSettingsM : IDisposable
    {
        /// <summary>
        /// The only state. Every property dereferences it without a null check, so it must point at
        /// a block of at least 140 bytes laid out as the properties expect.
        /// </summary>
        internal unsafe CameraLibrary.cVectorSettings* m_VectorSettings;

        /// <summary>
        /// Stores the pointer as given. The caller keeps ownership and decides when the block is
        /// freed.
        /// </summary>
        public unsafe VectorSettingsM(CameraLibrary.cVectorSettings* settings)
        {
            this.m_VectorSettings = settings;
        }

        public unsafe bool Enabled
        {
            // Marks the returned bool as a single byte for interop, matching the one byte the
            // getter reads.
            [return: MarshalAs(UnmanagedType.U1)]
            get
            {
                // Reads one byte at offset 0. Any nonzero value counts as true.
                return *(byte*)this.m_VectorSettings != 0;
            }
            // Stores one byte, 1 for true and 0 for false, and leaves bytes 1 to 7 unchanged; no
            // property uses those bytes.
            [param: MarshalAs(UnmanagedType.U1)]
            set
            {
                *(bool*)this.m_VectorSettings = value;
            }
        }

        public unsafe double Distance12
        {
            get
            {
                // The doubles are 8 bytes each, so slot 1 is byte offset 8. Slot n sits at 8n
                // bytes.
                return *((double*)this.m_VectorSettings + 1);
            }
            set
            {
                *((double*)this.m_VectorSettings + 1) = value;
            }
        }

        /// <summary>
        /// Slot 2 is byte 16. Distance23 follows at byte 24, so the three distances fill bytes 8 to
        /// 31.
        /// </summary>
        public unsafe double Distance13
        {
            get
            {
                return *((double*)this.m_VectorSettings + 2);
            }
            set
            {
                *((double*)this.m_VectorSettings + 2) = value;
            }
        }

        public unsafe double Distance23
        {
            get
            {
                return *((double*)this.m_VectorSettings + 3);
            }
            set
            {
                *((double*)this.m_VectorSettings + 3) = value;
            }
        }

        /// <summary>
        /// Slot 4 is byte 32. The imager size, focal length and principal point run in order
        /// through slot 8, ending at byte 71.
        /// </summary>
        public unsafe double ImagerWidth
        {
            get
            {
                return *((double*)this.m_VectorSettings + 4);
            }
            set
            {
                *((double*)this.m_VectorSettings + 4) = value;
            }
        }

        public unsafe double ImagerHeight
        {
            get
            {
                return *((double*)this.m_VectorSettings + 5);
            }
            set
            {
                *((double*)this.m_VectorSettings + 5) = value;
            }
        }

        public unsafe double ImagerFocalLength
        {
            get
            {
                return *((double*)this.m_VectorSettings + 6);
            }
            set
            {
                *((double*)this.m_VectorSettings + 6) = value;
            }
        }

        public unsafe double PrincipalX
        {
            get
            {
                return *((double*)this.m_VectorSettings + 7);
            }
            set
            {
                *((double*)this.m_VectorSettings + 7) = value;
            }
        }

        public unsafe double PrincipalY
        {
            get
            {
                return *((double*)this.m_VectorSettings + 8);
            }
            set
            {
                *((double*)this.m_VectorSettings + 8) = value;
            }
        }

        public unsafe int PixelWidth
        {
            get
            {
                // Slot 9 of the doubles is byte 72, where an int is stored. PixelHeight follows at
                // byte 76.
                return *(int*)((double*)this.m_VectorSettings + 9);
            }
            // Writes four bytes, 72 to 75, so PixelHeight in the other half of the same 8-byte
            // slot is left untouched.
            set
            {
                *(int*)((double*)this.m_VectorSettings + 9) = value;
            }
        }

        /// <summary>
        /// Uses a byte offset because 76 is not a multiple of 8, so it cannot be reached as a
        /// double slot.
        /// </summary>
        public unsafe int PixelHeight
        {
            get
            {
                return *(int*)((byte*)this.m_VectorSettings + 76);
            }
            set
            {
                *(int*)((byte*)this.m_VectorSettings + 76) = value;
            }
        }

        /// <summary>
        /// Slot 10 is byte 80, the first double after the two ints at 72 and 76. The pivot takes
        /// bytes 80 to 103.
        /// </summary>
        public unsafe double PivotX
        {
            get
            {
                return *((double*)this.m_VectorSettings + 10);
            }
            set
            {
                *((double*)this.m_VectorSettings + 10) = value;
            }
        }

        public unsafe double PivotY
        {
            get
            {
                return *((double*)this.m_VectorSettings + 11);
            }
            set
            {
                *((double*)this.m_VectorSettings + 11) = value;
            }
        }

        public unsafe double PivotZ
        {
            get
            {
                return *((double*)this.m_VectorSettings + 12);
            }
            set
            {
                *((double*)this.m_VectorSettings + 12) = value;
            }
        }

        /// <summary>
        /// Slot 13 is byte 104. Yaw, pitch and roll sit at bytes 104, 112 and 120.
        /// </summary>
        public unsafe double RotateYaw
        {
            get
            {
                return *((double*)this.m_VectorSettings + 13);
            }
            set
            {
                *((double*)this.m_VectorSettings + 13) = value;
            }
        }

        public unsafe double RotatePitch
        {
            get
            {
                return *((double*)this.m_VectorSettings + 14);
            }
            set
            {
                *((double*)this.m_VectorSettings + 14) = value;
            }
        }

        public unsafe double RotateRoll
        {
            get
            {
                return *((double*)this.m_VectorSettings + 15);
            }
            set
            {
                *((double*)this.m_VectorSettings + 15) = value;
            }
        }

        public unsafe bool TrueView
        {
            [return: MarshalAs(UnmanagedType.U1)]
            get
            {
                // Slot 16 of the doubles is byte 128, where one bool byte is stored. Arrangement
                // is an int at byte 132.
                return *(byte*)((double*)this.m_VectorSettings + 16) != 0;
            }
            // Writes only the byte at 128, so bytes 129 to 131 and Arrangement at 132 keep their
            // values.
            [param: MarshalAs(UnmanagedType.U1)]
            set
            {
                *(bool*)((double*)this.m_VectorSettings + 16) = value;
            }
        }

        /// <summary>
        /// Byte-addressed because 132 falls inside double slot 16, four bytes after TrueView.
        /// </summary>
        public unsafe Arrangements Arrangement
        {
            get
            {
                return (Arrangements)(*(int*)((byte*)this.m_VectorSettings + 132));
            }
            // Stores the enum's underlying int, 0 or 1 for the named members. Any other cast value
            // passes through unchecked.
            set
            {
                *(int*)((byte*)this.m_VectorSettings + 132) = (int)value;
            }
        }

        public unsafe int Display2DMarkers
        {
            get
            {
                // Slot 17 of the doubles is byte 136, where an int is stored.
                return *(int*)((double*)this.m_VectorSettings + 17);
            }
            // Writes four bytes, 136 to 139, the last bytes any property touches.
            set
            {
                *(int*)((double*)this.m_VectorSettings + 17) = value;
            }
        }

        /// <summary>
        /// Has no body, so Dispose releases nothing native.
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
        }

        /// <summary>
        /// After this call the pointer field keeps its value, so properties still read and write
        /// the native block.
        /// </summary>
        public void Dispose()
        {
            this.Dispose(true);
            // Stops the garbage collector from running a finalizer for this object. No finalizer
            // is declared here, so this matters only to a subclass that adds one.
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Values are cast straight from the native int, so an unknown number produces an unnamed
        /// enum value.
        /// </summary>
        public enum Arrangements
        {
            /// <summary>
            /// Has the implicit value 0, so a stored 0 reads back as VectorClip and a stored 1 as
            /// TrackClipPro. Reordering the members changes what the stored numbers mean.
            /// </summary>
            VectorClip,
            TrackClipPro
        }
    }
}
