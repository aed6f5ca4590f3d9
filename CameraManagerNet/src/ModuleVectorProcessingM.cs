namespace CameraManagerNet
{
    public class ModuleVectorProcessingM
    {
        private unsafe CameraLibrary.cModuleVectorProcessing* m_ModuleVectorProcessing;

        protected unsafe ModuleVectorProcessingM(CameraLibrary.cModuleVectorProcessing* A_0)
        {
            this.m_ModuleVectorProcessing = null;
            this.m_ModuleVectorProcessing = A_0;
        }

        public static unsafe ModuleVectorProcessingM Create()
        {
            CameraLibrary.cModuleVectorProcessing* t = Module1.cModuleVectorProcessing_Create();
            if (t != null)
            {
                return new ModuleVectorProcessingM(t);
            }
            return null;
        }

        public unsafe VectorProcessingSettingsM Settings()
        {
            CameraLibrary.cVectorProcessingSettings* t = Module1.cModuleVectorProcessing_Settings(this.m_ModuleVectorProcessing);
            if (t != null)
            {
                return new VectorProcessingSettingsM(t);
            }
            return null;
        }

        /// <summary>
        /// The body is empty, so the settings passed in are ignored.
        /// </summary>
        public void SetSettings(VectorProcessingSettingsM NewSettings)
        {
        }

        /// <summary>
        /// VectorModule must not be null, because its pointer is read without a check.
        /// </summary>
        public unsafe void PushData(ModuleVectorM VectorModule)
        {
            CameraLibrary.cModuleVectorProcessing* t = this.m_ModuleVectorProcessing;
            if (t != null)
            {
                Module1.cModuleVectorProcessing_PushData(t, VectorModule.m_ModuleVector);
            }
        }

        /// <summary>
        /// Returns 0 when no native module exists.
        /// </summary>
        public unsafe int MarkerCount()
        {
            CameraLibrary.cModuleVectorProcessing* t = this.m_ModuleVectorProcessing;
            if (t != null)
            {
                return Module1.cModuleVectorProcessing_MarkerCount(t);
            }
            return 0;
        }
    }
}
