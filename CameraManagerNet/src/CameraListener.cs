namespace CameraManagerNet {
    /// <summary>
    /// The native side of a CameraListenerM. The camera calls the function pointers in its base,
    /// which lead to the listener's m_Native delegates.
    /// </summary>
    internal struct CameraListener {
        internal CameraLibrary.cCameraListener Base;
    }
}
