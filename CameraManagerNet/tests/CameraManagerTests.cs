/*
 * Exercises the camera wrappers against a camera fed from a text file of marker positions. Each
 * test writes such a file and points the environment variable at it. The tests then check the
 * camera size, frame contents, the vector module's marker count and the order of listener
 * callbacks.
 */
using System;
using System.IO;
using System.Runtime.InteropServices;
using CameraManagerNet;
using Xunit;

// The tests point TRACKSKULL_CAMERA_FILE at their own marker file, so they run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

public class CameraManagerTests
{
    /// <summary>
    /// Writes the markers to a fresh temp file on every call. The new path makes the camera source
    /// treat it as a new file and read it from its first line.
    /// </summary>
    private static CameraM Camera(CameraManagerM manager, string markers)
    {
        string file = Path.GetTempFileName();
        File.WriteAllText(file, markers);
        Environment.SetEnvironmentVariable("TRACKSKULL_CAMERA_FILE", file);
        return manager.GetCameraM();
    }

    [Fact]
    public void ManagerFindsTheCameraOnlyFromAMarkerFile()
    {
        CameraManagerM manager = new CameraManagerM();
        // Clears any file left by an earlier test, so no camera is present and GetCameraM gives
        // null.
        Environment.SetEnvironmentVariable("TRACKSKULL_CAMERA_FILE", null);
        Assert.Null(manager.GetCameraM());
        CameraM camera = Camera(manager, "1,2\n");
        Assert.Equal(640, camera.Width);
        Assert.Equal(480, camera.Height);
    }

    [Fact]
    public void FramesCarryTheMarkersLineByLine()
    {
        // The # line is skipped, so the first frame is "100,50 320,240,30" with two markers, and
        // later frames repeat the last line.
        CameraM camera = Camera(new CameraManagerM(), "# x,y,area\n100,50 320,240,30\n10.5,20\n");
        // The camera has not been started yet, so no frame is produced.
        Assert.Null(camera.GetLatestFrame());
        camera.Start();
        using (FrameM frame = camera.GetLatestFrame())
        {
            Assert.Equal(2, frame.ObjectCount());
            Assert.Equal(320f, frame.Object(1).X);
            Assert.Equal(240f, frame.Object(1).Y);
            Assert.Equal(30f, frame.Object(1).Area);
            IntPtr pixels = Marshal.AllocHGlobal(64 * 48);
            frame.Rasterize(64, 48, 64, 8, pixels);
            // 64x48 is a tenth of 640x480, so marker 1 lands at (32, 24). Its radius of about 0.31
            // is raised to 1, which fills that pixel, while marker 0 at (10, 5) leaves the corner
            // pixel 0 black.
            Assert.Equal(255, Marshal.ReadByte(pixels, 24 * 64 + 32));
            Assert.Equal(0, Marshal.ReadByte(pixels, 0));
            Marshal.FreeHGlobal(pixels);
            frame.Dispose();
        }
        // The last line repeats, so both fetches give the single marker at 10.5,20.
        for (int i = 0; i < 2; i++)
        {
            using (FrameM frame = camera.GetFrame())
            {
                Assert.Equal(1, frame.ObjectCount());
                Assert.Equal(10.5f, frame.Object(0).X);
            }
        }
    }

    [Fact]
    public void VectorModuleCountsTheMarkersOfAFrame()
    {
        ModuleVectorM vector = ModuleVectorM.Create();
        vector.BeginFrame();
        // Each push adds one to the count whatever its values, and BeginFrame resets the count to
        // zero.
        vector.PushMarkerData(1, 2, 3, 640, 480);
        vector.PushMarkerData(4, 5, 6, 640, 480);
        Assert.Equal(2, vector.MarkerCount());
        vector.BeginFrame();
        Assert.Equal(0, vector.MarkerCount());
        using (VectorProcessingSettingsM settings = new VectorProcessingSettingsM())
        {
            settings.ShowPivotPoint = true;
            Assert.Equal(new[] { true, false }, new[] { settings.ShowPivotPoint, settings.ShowProcessed });
        }
    }

    [Fact]
    public void ListenersHearTheCameraAndItsFrames()
    {
        string heard = "";
        CameraManagerM manager = new CameraManagerM();
        CameraM camera = Camera(manager, "1,2\n");
        CameraManagerListenerM managerListener = new CameraManagerListenerM();
        managerListener.events.Connected += () => heard += "connected ";
        managerListener.events.Initialized += () => heard += "initialized ";
        managerListener.events.Removed += () => heard += "removed ";
        CameraListenerM cameraListener = new CameraListenerM();
        cameraListener.events.Available += () => heard += "frame ";
        manager.RegisterListener(managerListener);
        camera.AttachListener(cameraListener);
        camera.Start();
        camera.GetFrame().Dispose();
        manager.Dispose();
        // Registering after the camera is present fires connected and initialized at once.
        // Fetching a frame fires frame, and disposing the manager is expected to end with removed.
        Assert.Equal("connected initialized frame removed ", heard);
    }
}
