/*
 * Declares a class holding only a private native cCameraModule pointer, with no constructor or
 * methods.
 */
namespace CameraManagerNet
{
    public class CameraModuleM
    {
        private unsafe CameraLibrary.cCameraModule* m_CameraModule;
    }
}
