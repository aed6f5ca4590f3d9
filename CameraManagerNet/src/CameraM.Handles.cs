namespace CameraManagerNet
{
    public partial class CameraM
    {
        /// <summary>
        /// A CameraM holds no handles of its own, and the native camera belongs to the manager, so
        /// there is nothing to free.
        /// </summary>
        private void FreeResourceHandle()
        {
        }

        private void FreeGCHandles()
        {
        }
    }
}
