/*
 * Wraps a native vector-processing module pointer: Create returns null when native creation fails,
 * PushData hands it a ModuleVectorM's native module, and MarkerCount reads back a count, returning
 * 0 when the pointer is null.
 */
namespace CameraManagerNet
{
    public class ModuleVectorProcessingM
    {
        /// <summary>
        /// Set only by the constructor and never freed or cleared by this class.
        /// </summary>
        private unsafe CameraLibrary.cModuleVectorProcessing* m_ModuleVectorProcessing;

        protected unsafe ModuleVectorProcessingM(CameraLibrary.cModuleVectorProcessing* module)
        {
            this.m_ModuleVectorProcessing = module;
        }

        public static unsafe ModuleVectorProcessingM Create()
        {
            CameraLibrary.cModuleVectorProcessing* module = Module1.cModuleVectorProcessing_Create();
            if (module != null)
            {
                return new ModuleVectorProcessingM(module);
            }
            return null;
        }

        public unsafe VectorProcessingSettingsM Settings()
        {
            // Unlike PushData and MarkerCount, this passes the pointer without a null check; the
            // wrapper it returns is built with the internal constructor, so it does not own the
            // block and disposing it frees nothing.
            CameraLibrary.cVectorProcessingSettings* settings = Module1.cModuleVectorProcessing_Settings(this.m_ModuleVectorProcessing);
            if (settings != null)
            {
                return new VectorProcessingSettingsM(settings);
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
            if (this.m_ModuleVectorProcessing != null)
            {
                Module1.cModuleVectorProcessing_PushData(this.m_ModuleVectorProcessing, VectorModule.m_ModuleVector);
            }
        }

        /// <summary>
        /// Returns 0 when no native module exists.
        /// </summary>
        public unsafe int MarkerCount()
        {
            if (this.m_ModuleVectorProcessing != null)
            {
                return Module1.cModuleVectorProcessing_MarkerCount(this.m_ModuleVectorProcessing);
            }
            return 0;
        }
    }
}
