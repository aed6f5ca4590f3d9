/*
 * Exposes a native camera manager to .NET. Each method gets the native instance by calling
 * Module1.CameraManager_X() instead of keeping a pointer, and the constructor makes only that
 * call. The other methods forward to the native initialization wait, camera lookup, listener
 * registration and shutdown.
 */
namespace CameraManagerNet
{
    using System;
    using System.Runtime.ExceptionServices;

    public class CameraManagerM : IDisposable
    {
        public unsafe CameraManagerM()
        {
            Module1.CameraManager_X();
        }

        public unsafe bool WaitForInitializationM()
        {
            return Module1.CameraManager_WaitForInitialization(Module1.CameraManager_X());
        }

        public unsafe CameraM GetCameraM()
        {
            // A null native pointer yields null rather than a CameraM wrapping nothing.
            CameraLibrary.Camera* camera = Module1.CameraManager_GetCamera(Module1.CameraManager_X());
            if (camera != null)
            {
                return new CameraM(camera);
            }
            return null;
        }

        public unsafe void RegisterListener(CameraManagerListenerM listener)
        {
            // The listener's stored m_Listener is cast to the native listener type; a null
            // listener throws NullReferenceException here.
            Module1.CameraManager_RegisterListener(Module1.CameraManager_X(), (CameraLibrary.CameraManagerListener*)listener.m_Listener);
        }

        public unsafe void UnregisterListener(CameraManagerListenerM listener)
        {
            Module1.CameraManager_UnregisterListener(Module1.CameraManager_X(), (CameraLibrary.CameraManagerListener*)listener.m_Listener);
        }

        private unsafe void FreeGCHandles()
        {
            Module1.CameraManager_Shutdown(Module1.CameraManager_X());
        }

        [HandleProcessCorruptedStateExceptions]
        protected virtual unsafe void Dispose(bool disposing)
        {
            // Both branches reach CameraManager_Shutdown, because FreeGCHandles makes the same
            // call, so Dispose(true) and Dispose(false) behave alike.
            if (disposing)
            {
                Module1.CameraManager_Shutdown(Module1.CameraManager_X());
                return;
            }
            this.FreeGCHandles();
        }

        public void Dispose()
        {
            this.Dispose(true);
            GC.SuppressFinalize(this);
        }
    }
}
