/*
 * Turns the native manager's connected, removed and initialized callbacks into managed events. The
 * constructor builds one delegate per private handler, holds each with a GCHandle and writes its
 * function pointer into an unmanaged ManagerListener block, which CameraManagerM.RegisterListener
 * hands to the native manager. A native callback then runs the handler, which raises the matching
 * event on the shared EventSource and writes a console line. The order of use is construct,
 * register, subscribe through events, and unregister before Dispose frees the handles.
 */
namespace CameraManagerNet
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.ExceptionServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Bridges native camera-manager notifications to managed events. The GCHandles keep the
    /// callback delegates from being collected while native code holds them.
    /// </summary>
    public class CameraManagerListenerM : IDisposable
    {
        /// <summary>
        /// Allocated in the constructor with AllocHGlobal; because Base is the only field of
        /// ManagerListener, this pointer and the Base address are the same, which the casts in
        /// CameraManagerM rely on.
        /// </summary>
        internal unsafe ManagerListener* m_Listener;
        private CameraManagerListenerM.CameraConnected m_NativeCameraConnected;
        private CameraManagerListenerM.CameraRemoved m_NativeCameraRemoved;
        private CameraManagerListenerM.CameraInitialized m_NativeCameraInitialized;
        /// <summary>
        /// Public field, so consumers subscribe with events.Connected, events.Removed and
        /// events.Initialized; the handlers below raise through it.
        /// </summary>
        public CameraManagerListenerM.EventSource events;
        private GCHandle gch_Connected;
        private GCHandle gch_Removed;
        private GCHandle gch_Initialized;

        /// <summary>
        /// Points the native bridge at the callback delegates, which the GCHandles keep alive.
        /// </summary>
        public unsafe CameraManagerListenerM()
        {
            this.events = new EventSource();
            this.m_NativeCameraConnected = new CameraConnected(this.cameraConnected);
            this.m_NativeCameraRemoved = new CameraRemoved(this.cameraRemoved);
            this.m_NativeCameraInitialized = new CameraInitialized(this.cameraInitialized);
            // GCHandle.Alloc with no type makes a normal handle, which keeps the delegate
            // reachable without pinning it; function pointers from delegates need only
            // reachability.
            this.gch_Connected = GCHandle.Alloc(this.m_NativeCameraConnected);
            this.gch_Removed = GCHandle.Alloc(this.m_NativeCameraRemoved);
            this.gch_Initialized = GCHandle.Alloc(this.m_NativeCameraInitialized);
            // sizeof(ManagerListener) equals the size of its single Base field, so the block holds
            // exactly one native listener.
            this.m_Listener = (ManagerListener*)Marshal.AllocHGlobal(sizeof(ManagerListener));
            // A pointer from GetFunctionPointerForDelegate stays callable only while its delegate
            // lives, which is what the fields and GCHandles above secure.
            this.m_Listener->Base.CameraConnected = Marshal.GetFunctionPointerForDelegate(this.m_NativeCameraConnected);
            this.m_Listener->Base.CameraRemoved = Marshal.GetFunctionPointerForDelegate(this.m_NativeCameraRemoved);
            this.m_Listener->Base.CameraInitialized = Marshal.GetFunctionPointerForDelegate(this.m_NativeCameraInitialized);
        }

        /// <summary>
        /// Each handle is checked with IsAllocated first, because freeing an unallocated GCHandle
        /// throws. This makes repeated disposal harmless.
        /// </summary>
        private void FreeGCHandles()
        {
            if (this.gch_Connected.IsAllocated)
            {
                this.gch_Connected.Free();
            }
            if (this.gch_Removed.IsAllocated)
            {
                this.gch_Removed.Free();
            }
            if (this.gch_Initialized.IsAllocated)
            {
                this.gch_Initialized.Free();
            }
        }

        /// <summary>
        /// Same steps as FreeGCHandles, so Dispose(true) and Dispose(false) release exactly the
        /// same three handles.
        /// </summary>
        private void FreeResourceHandle()
        {
            if (this.gch_Connected.IsAllocated)
            {
                this.gch_Connected.Free();
            }
            if (this.gch_Removed.IsAllocated)
            {
                this.gch_Removed.Free();
            }
            if (this.gch_Initialized.IsAllocated)
            {
                this.gch_Initialized.Free();
            }
        }

        /// <summary>
        /// The event is raised before the log line, so an exception in a subscriber skips the log.
        /// </summary>
        private void cameraConnected()
        {
            this.events.raise_connected();
            Console.WriteLine("camera connected");
        }

        private void cameraRemoved()
        {
            // Subscribers run synchronously inside the native callback, so the native call does
            // not return until every handler has finished.
            this.events.raise_removed();
            Console.WriteLine("camera removed");
        }

        private void cameraInitialized()
        {
            this.events.raise_initialized();
            Console.WriteLine("camera initialized");
        }

        /// <summary>
        /// Either path only releases the callback handles. After this, native code must not call
        /// back into this object.
        /// </summary>
        [HandleProcessCorruptedStateExceptions]
        protected virtual void Dispose(bool disposing)
        {
            if (disposing)
            {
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
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// These delegates take no arguments, so a subscriber learns only that a change happened,
        /// not which camera it concerns.
        /// </summary>
        public delegate void CameraConnected();

        /// <summary>
        /// EventSource implements this, letting consumers subscribe and unsubscribe without
        /// reaching the raise methods.
        /// </summary>
        public interface CameraEvents
        {
            event CameraManagerListenerM.CameraConnected Connected;

            event CameraManagerListenerM.CameraRemoved Removed;

            event CameraManagerListenerM.CameraInitialized Initialized;
        }

        public delegate void CameraInitialized();

        public delegate void CameraRemoved();

        /// <summary>
        /// The add and remove accessors are synchronized on the instance. Each raise copies the
        /// delegate to a local first, so a concurrent unsubscribe cannot null it between the check
        /// and the call.
        /// </summary>
        public class EventSource : CameraEvents
        {
            private CameraConnected ConnectedDelegate;
            private CameraRemoved RemovedDelegate;
            private CameraInitialized InitializedDelegate;

            public virtual event CameraConnected Connected
            {
                [MethodImpl(MethodImplOptions.Synchronized)]
                add
                {
                    this.ConnectedDelegate += value;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                remove
                {
                    this.ConnectedDelegate -= value;
                }
            }

            protected virtual void raise_Connected()
            {
                // With several subscribers, a throwing handler stops the ones after it and the
                // exception propagates up into cameraConnected inside the native callback.
                CameraConnected handler = this.ConnectedDelegate;
                if (handler != null)
                {
                    handler();
                }
            }

            public virtual event CameraRemoved Removed
            {
                [MethodImpl(MethodImplOptions.Synchronized)]
                add
                {
                    this.RemovedDelegate += value;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                remove
                {
                    this.RemovedDelegate -= value;
                }
            }

            protected virtual void raise_Removed()
            {
                CameraRemoved handler = this.RemovedDelegate;
                if (handler != null)
                {
                    handler();
                }
            }

            public virtual event CameraInitialized Initialized
            {
                [MethodImpl(MethodImplOptions.Synchronized)]
                add
                {
                    this.InitializedDelegate += value;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                remove
                {
                    this.InitializedDelegate -= value;
                }
            }

            protected virtual void raise_Initialized()
            {
                CameraInitialized handler = this.InitializedDelegate;
                if (handler != null)
                {
                    handler();
                }
            }

            /// <summary>
            /// The internal lowercase raise methods are the only entry from outside EventSource, so
            /// only this assembly can fire the events; each forwards to the protected virtual one,
            /// which a subclass may override.
            /// </summary>
            internal virtual void raise_connected()
            {
                this.raise_Connected();
            }

            internal virtual void raise_removed()
            {
                this.raise_Removed();
            }

            internal virtual void raise_initialized()
            {
                this.raise_Initialized();
            }
        }
    }
}
