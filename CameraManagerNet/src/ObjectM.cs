/*
 * Exposes a native object's bounds, area, position and size as read-only properties that call into
 * the native object on every access. An instance built from a pointer borrows it, so it must not
 * outlive the memory's owner, such as the FrameM it came from. The parameterless constructor
 * instead builds a fresh native object in a block of its own.
 */
using System;
using System.Runtime.InteropServices;

namespace CameraManagerNet {
    /// <summary>
    /// Wraps a native object pointer. It owns the memory only when the parameterless constructor
    /// allocated it, and frees that kind when finalized.
    /// </summary>
    public unsafe class ObjectM {
            private CameraLibrary.cObject* m_Object;
            /// <summary>
            /// This is false unless the parameterless constructor ran, so the finalizer never frees
            /// a borrowed pointer.
            /// </summary>
            private bool m_Owned;

            public ObjectM(){
                CameraLibrary.cObject* obj = (CameraLibrary.cObject*)Marshal.AllocHGlobal(sizeof(CameraLibrary.cObject));
                try{
                    *obj = new CameraLibrary.cObject();
                }catch{
                    // If the native constructor throws, the block is freed before the exception is
                    // rethrown, so a failed construction leaves nothing allocated.
                    Marshal.FreeHGlobal((IntPtr)obj);
                    throw;
                }
                m_Object = obj;
                m_Owned = true;
            }

            ~ObjectM(){
                if (m_Owned){
                    Marshal.FreeHGlobal((IntPtr)m_Object);
                }
            }

            /// <summary>
            /// Borrows cobj. m_Owned stays false, and no null check is made.
            /// </summary>
            public ObjectM(CameraLibrary.cObject* cobj){
                m_Object = cobj;
            }

            public int Left {
                get{
                    return m_Object->Left();
                }
            }

            public int Right {
                get{
                    return m_Object->Right();
                }
            }

            public int Top {
                get{
                    return m_Object->Top();
                }
            }

            public int Bottom {
                get{
                    return m_Object->Bottom();
                }
            }

            public float Area {
                get{
                    return m_Object->Area();
                }
            }

            /// <summary>
            /// X and Y are floats, while the bounds and size are ints. Each value comes straight
            /// from the native object.
            /// </summary>
            public float X {
                get{
                    return m_Object->X();
                }
            }

            public float Y {
                get{
                    return m_Object->Y();
                }
            }

            public int Width {
                get{
                    return m_Object->Width();
                }
            }
            
            public int Height {
                get{
                    return m_Object->Height();
                }
            }
    }
}
