namespace CameraManagerNet
{
    /// <summary>
    /// The native side of a CameraManagerListenerM. The manager calls the function pointers in its
    /// base, which lead to the listener's m_Native delegates.
    /// </summary>
    internal struct ManagerListener
    {
        internal CameraLibrary.CameraManagerListener Base;
    }
}
