/*
 * Wraps a native cModuleVector pointer, and Create is the public way to build one. Create returns
 * null when the native create returns null. Every method passes the stored pointer to a matching
 * Module1 function. BeginFrame, PushMarkerData and Calculate skip the call when the pointer is
 * null, while Settings, SetSettings and MarkerCount pass it on without a check.
 */
namespace CameraManagerNet
{
    public class ModuleVectorM
    {
        internal unsafe CameraLibrary.cModuleVector* m_ModuleVector;

        /// <summary>
        /// Stores the pointer as given with no null check; derived classes can use this to wrap a
        /// pointer they already hold.
        /// </summary>
        protected unsafe ModuleVectorM(CameraLibrary.cModuleVector* module)
        {
            this.m_ModuleVector = module;
        }

        public static unsafe ModuleVectorM Create()
        {
            CameraLibrary.cModuleVector* module = Module1.cModuleVector_Create();
            if (module != null)
            {
                return new ModuleVectorM(module);
            }
            return null;
        }

        public unsafe VectorSettingsM Settings()
        {
            // A null native settings pointer becomes null instead of a wrapper.
            CameraLibrary.cVectorSettings* settings = Module1.cModuleVector_Settings(this.m_ModuleVector);
            if (settings != null)
            {
                return new VectorSettingsM(settings);
            }
            return null;
        }

        public unsafe void SetSettings(VectorSettingsM NewSettings)
        {
            // Passes the pointer held inside NewSettings; a null argument throws
            // NullReferenceException.
            Module1.cModuleVector_SetSettings(this.m_ModuleVector, NewSettings.m_VectorSettings);
        }

        public unsafe void BeginFrame()
        {
            if (this.m_ModuleVector != null)
            {
                Module1.cModuleVector_BeginFrame(this.m_ModuleVector);
            }
        }

        public unsafe void PushMarkerData(float X, float Y, float Size, int Width, int Height)
        {
            if (this.m_ModuleVector != null)
            {
                // The float coordinates, size and integer width and height are handed to the
                // native call unchanged.
                Module1.cModuleVector_PushMarkerData(this.m_ModuleVector, X, Y, Size, Width, Height);
            }
        }

        public unsafe void Calculate()
        {
            if (this.m_ModuleVector != null)
            {
                Module1.cModuleVector_Calculate(this.m_ModuleVector);
            }
        }

        public unsafe int MarkerCount()
        {
            return Module1.cModuleVector_MarkerCount(this.m_ModuleVector);
        }
    }
}
