namespace CameraManagerNet
{
    public class ModuleVectorM
    {
        internal unsafe CameraLibrary.cModuleVector* m_ModuleVector;

        /// <summary>
        /// Takes ownership of the pointer without copying it. Nothing in this class ever frees it.
        /// </summary>
        protected unsafe ModuleVectorM(CameraLibrary.cModuleVector* A_0)
        {
            this.m_ModuleVector = null;
            this.m_ModuleVector = A_0;
        }

        /// <summary>
        /// Returns null when native creation fails, so callers must check for it.
        /// </summary>
        public static unsafe ModuleVectorM Create()
        {
            CameraLibrary.cModuleVector* t = Module1.cModuleVector_Create();
            if (t != null)
            {
                return new ModuleVectorM(t);
            }
            return null;
        }

        public unsafe VectorSettingsM Settings()
        {
            CameraLibrary.cVectorSettings* t = Module1.cModuleVector_Settings(this.m_ModuleVector);
            if (t != null)
            {
                return new VectorSettingsM(t);
            }
            return null;
        }

        public unsafe void SetSettings(VectorSettingsM NewSettings)
        {
            Module1.cModuleVector_SetSettings(this.m_ModuleVector, NewSettings.m_VectorSettings);
        }

        /// <summary>
        /// Each frame calls BeginFrame, then PushMarkerData for each marker, then Calculate. The
        /// calls are skipped silently when there is no native module.
        /// </summary>
        public unsafe void BeginFrame()
        {
            CameraLibrary.cModuleVector* t = this.m_ModuleVector;
            if (t != null)
            {
                Module1.cModuleVector_BeginFrame(t);
            }
        }

        public unsafe void PushMarkerData(float X, float Y, float Size, int Width, int Height)
        {
            CameraLibrary.cModuleVector* t = this.m_ModuleVector;
            if (t != null)
            {
                Module1.cModuleVector_PushMarkerData(t, X, Y, Size, Width, Height);
            }
        }

        public unsafe void Calculate()
        {
            CameraLibrary.cModuleVector* t = this.m_ModuleVector;
            if (t != null)
            {
                Module1.cModuleVector_Calculate(t);
            }
        }

        /// <summary>
        /// Unlike the other members, this has no null guard.
        /// </summary>
        public unsafe int MarkerCount()
        {
            return Module1.cModuleVector_MarkerCount(this.m_ModuleVector);
        }
    }
}
