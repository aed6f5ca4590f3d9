/*
 * Bridges native camera callbacks to managed events. The constructor binds three delegates to
 * private forwarding methods and roots them with GCHandles. It then allocates an unmanaged
 * CameraListener and stores a function pointer for each delegate in its Base. When native code
 * calls a pointer, the matching forwarding method invokes an internal raise method on the events
 * source, which runs the subscribers. Dispose frees the handles.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using CameraLibrary;

namespace CameraManagerNet {
    public unsafe class CameraListenerM : IDisposable {
        /// <summary>
        /// Parameterless void delegates. GetFunctionPointerForDelegate turns this shape into the
        /// native callback signatures.
        /// </summary>
        public delegate void FrameAvailable();
        public delegate void FrameOverflow();
        public delegate void ButtonPressed();

        public interface FrameEvents{
            event FrameAvailable Available;
            event FrameOverflow Overflow;
            event ButtonPressed Pressed;
        }
        /// <summary>
        /// The add and remove accessors are marked Synchronized, so subscribing and unsubscribing
        /// lock on the source instance.
        /// </summary>
        public class FrameEventSource : FrameEvents{
                private FrameAvailable frameAvailable;
                private FrameOverflow frameOverflow;
                private ButtonPressed buttonPressed;

                public virtual event FrameAvailable Available{
                    [MethodImpl(MethodImplOptions.Synchronized)]
                    add{
                        frameAvailable+=value;
                    }
                    [MethodImpl(MethodImplOptions.Synchronized)]
                    remove{
                        frameAvailable-=value;
                    }
                }

                protected virtual void raise_Available(){
                    // The delegate is copied to a local before the null check. A concurrent remove
                    // between the check and the call therefore cannot make the call hit null.
                    FrameAvailable handler = frameAvailable;
                    if (handler != null){
                        handler();
                    }
                }

                public virtual event FrameOverflow Overflow{
                    [MethodImpl(MethodImplOptions.Synchronized)]
                    add{
                        frameOverflow+=value;
                    }
                    [MethodImpl(MethodImplOptions.Synchronized)]
                    remove{
                        frameOverflow-=value;
                    }
                }

                protected virtual void raise_Overflow(){
                    FrameOverflow handler = frameOverflow;
                    if (handler != null){
                        handler();
                    }
                }
                public virtual event ButtonPressed Pressed{
                    [MethodImpl(MethodImplOptions.Synchronized)]
                    add{
                        buttonPressed+=value;
                    }
                    [MethodImpl(MethodImplOptions.Synchronized)]
                    remove{
                        buttonPressed-=value;
                    }
                }

                protected virtual void raise_Pressed(){
                    ButtonPressed handler = buttonPressed;
                    if (handler != null){
                        handler();
                    }
                }

                /// <summary>
                /// These internal entry points let the outer class fire events, while the protected
                /// raise methods remain overridable by subclasses.
                /// </summary>
                internal virtual void raise_available(){
                    raise_Available();
                }

                internal virtual void raise_overflow(){
                    raise_Overflow();
                }

                internal virtual void raise_button_pressed(){
                    raise_Pressed();
                }
        }

            /// <summary>
            /// Held in fields as well as in GCHandles, so the delegates behind the published
            /// function pointers stay reachable.
            /// </summary>
            private FrameAvailable m_NativeFrameAvailable;
            private FrameOverflow m_NativeFrameOverflow;
            private ButtonPressed m_NativeButtonPressed;
            /// <summary>
            /// Public and writable, and read on every callback. Replacing it sends later callbacks
            /// to the new source, and the old source's subscribers stop hearing them.
            /// </summary>
            public FrameEventSource events;

        /// <summary>
        /// Each handle is freed only while it is still allocated. A second Dispose therefore frees
        /// nothing twice.
        /// </summary>
        private void destroy(){
            if (gch_Available.IsAllocated){
                gch_Available.Free();
            }
            if (gch_Overflow.IsAllocated){
                gch_Overflow.Free();
            }
            if (gch_Pressed.IsAllocated){
                gch_Pressed.Free();
            }
        }

        private void finalize(){
            if (gch_Available.IsAllocated){
                gch_Available.Free();
            }
            if (gch_Overflow.IsAllocated){
                gch_Overflow.Free();
            }
            if (gch_Pressed.IsAllocated){
                gch_Pressed.Free();
            }
        }

        /// <summary>
        /// Throws NullReferenceException if events has been set to null.
        /// </summary>
        private void frameAvailable(){
            events.raise_available();
        }

        private void frameOverflow(){
            events.raise_overflow();
        }

        private void buttonPressed(){
            events.raise_button_pressed();
            // The console line is written after the subscribers run, so it is skipped if a handler
            // throws.
            Console.WriteLine("Button pressed");
        }

            /// <summary>
            /// Unmanaged struct whose Base holds the three callback pointers. It is internal, so
            /// other types in the assembly can reach it.
            /// </summary>
            internal CameraListener* m_Listener;
            private GCHandle gch_Available;
            private GCHandle gch_Overflow;
            private GCHandle gch_Pressed;

        /// <summary>
        /// Points the native bridge at the callback delegates, which the GCHandles keep alive.
        /// </summary>
        public CameraListenerM(){
            events = new FrameEventSource();
            m_NativeFrameAvailable = new FrameAvailable(frameAvailable);
            m_NativeFrameOverflow = new FrameOverflow(frameOverflow);
            m_NativeButtonPressed = new ButtonPressed(buttonPressed);
            // The handles are allocated before the function pointers are taken, so every delegate
            // is already rooted when its pointer is published.
            gch_Available = GCHandle.Alloc(m_NativeFrameAvailable);
            gch_Overflow = GCHandle.Alloc(m_NativeFrameOverflow);
            gch_Pressed = GCHandle.Alloc(m_NativeButtonPressed);
            m_Listener = (CameraListener*)Marshal.AllocHGlobal(sizeof(CameraListener));
            // A pointer from GetFunctionPointerForDelegate is only callable while its delegate is
            // alive. Native code should not invoke these pointers after Dispose has freed the
            // handles.
            m_Listener->Base.FrameAvailable = Marshal.GetFunctionPointerForDelegate(m_NativeFrameAvailable);
            m_Listener->Base.FrameOverflow = Marshal.GetFunctionPointerForDelegate(m_NativeFrameOverflow);
            m_Listener->Base.ButtonPressed = Marshal.GetFunctionPointerForDelegate(m_NativeButtonPressed);
        }

    /// <summary>
    /// Both branches free the same three handles; m_Listener itself is left untouched.
    /// </summary>
    protected virtual void Dispose(bool disposing)
    {
        if (disposing){
            destroy();
        }else{
            finalize();
        }
    }

    public void Dispose()
    {
        Dispose(true);
        GC.SuppressFinalize(this);
    }
    }
}
