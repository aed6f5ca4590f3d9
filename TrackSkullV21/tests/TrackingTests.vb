Imports System.Reflection
Imports System.Threading

''' <summary>
''' The stand-in camera's markers come from a file the tests write: a TrackClip level in the middle
''' of the 640x480 picture is top (320,200), lower left (290,260), lower right (350,260).
''' </summary>
Public Class TrackingTests
    ''' <summary>
    ''' One temporary marker file per test instance, rewritten by Markers.
    ''' </summary>
    Private ReadOnly markerFile As String = Path.GetTempFileName()
    Private written As Integer

    ''' <summary>
    ''' Each rewrite gets its own time stamp, so the camera reads the file again.
    ''' </summary>
    Private Sub Markers(text As String)
        File.WriteAllText(markerFile, text)
        written = written + 1
        ' The stamp moves forward by one minute per rewrite, so it always differs from the
        ' previous one, however quickly two rewrites follow each other.
        File.SetLastWriteTimeUtc(markerFile, New DateTime(2020, 1, 1).AddMinutes(written))
    End Sub

    ''' <summary>
    ''' Runs the message loop for ms milliseconds. Unlike Servo.Wait, it waits for no condition, so
    ''' camera reads and timers have a fixed time to run.
    ''' </summary>
    Private Shared Sub Pump(ms As Integer)
        Dim clock = Stopwatch.StartNew()
        Do While clock.ElapsedMilliseconds < ms
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>
    ''' The main window connected to the stand-in camera, with no smoothing.
    ''' </summary>
    Private Function Connected(text As String) As frmMain
        ' The markers are written before the camera is connected, so its first read already finds
        ' them.
        Markers(text)
        Environment.SetEnvironmentVariable("TRACKSKULL_CAMERA_FILE", markerFile)
        Dim main As New frmMain
        main.Show()
        ' No smoothing, so one read of the markers is enough for the pose to reach its final
        ' value.
        main.tbSmoothing.Value = 0
        main.btnIRConnect.PerformClick()
        Pump(300)
        Return main
    End Function

    Private Function Pose(main As frmMain, text As String) As Double()
        Markers(text)
        Pump(300)
        ' Reads the private fields by name through reflection; renaming one of them in frmMain
        ' makes GetField return Nothing here.
        Return {"valueX_Yaw", "valueY_Pitch", "valueZ_Roll"}.Select(Function(n) CDbl(GetType(frmMain).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main))).ToArray()
    End Function

    <Fact>
    Public Sub ConnectShowsTheCameraAndTheClipOutOfBoundsOnlyWithoutThreeMarkers()
        Dim main = Connected("320,200 290,260 350,260")
        Pump(700)
        Assert.Equal("Disconnect", main.btnIRConnect.Text)
        Assert.Equal("Camera" & vbCrLf & "connected...", main.lblIRStatus.Text)
        Assert.False(main.lblNoDots.Visible)

        ' With only two markers, the clip counts as out of bounds and the warning label shows.
        Markers("320,200 290,260")
        Pump(700)
        Assert.True(main.lblNoDots.Visible)

        main.btnIRConnect.PerformClick()
        Assert.Equal("Currently not" & vbCrLf & "connected...", main.lblIRStatus.Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub MarkersTurnedRaisedOrTiltedMoveYawPitchOrRoll()
        Dim main = Connected("320,200 290,260 350,260")
        Assert.Equal({0.0, 0.0, 0.0}, Pose(main, "320,200 290,260 350,260"))
        ' Moving all markers 40 pixels right gives yaw 0.25, so 160 pixels make one unit; moving
        ' them left gives -0.25.
        Assert.Equal({0.25, 0.0, 0.0}, Pose(main, "360,200 330,260 390,260"))
        Assert.Equal({-0.25, 0.0, 0.0}, Pose(main, "280,200 250,260 310,260"))
        ' Moving them 60 pixels up gives pitch 0.5, so 120 pixels make one unit.
        Assert.Equal({0.0, 0.5, 0.0}, Pose(main, "320,140 290,200 350,200"))
        ' Lowering the left marker and raising the right gives a positive roll; the mirrored tilt
        ' must give exactly the opposite value.
        Dim tilted = Pose(main, "320,200 290,270 350,250")
        Assert.True(tilted(2) > 0)
        Assert.Equal({0.0, 0.0, -tilted(2)}, Pose(main, "320,200 290,250 350,270"))
        main.Close()
    End Sub

    <Fact>
    Public Sub CenterMakesTheCurrentPoseZero()
        Dim main = Connected("360,140 330,200 390,200")
        ' Center makes the present pose the zero, so moving the markers 40 pixels left from there
        ' reads as yaw -0.25.
        main.btnCenter.PerformClick()
        Assert.Equal({0.0, 0.0, 0.0}, Pose(main, "360,140 330,200 390,200"))
        Assert.Equal({-0.25, 0.0, 0.0}, Pose(main, "320,140 290,200 350,200"))
        main.Close()
    End Sub

    <Fact>
    Public Sub RatioOneToTwoHalvesTheMotion()
        Dim main = Connected("360,140 330,200 390,200")
        main.cmbRatio.SelectedIndex = 1
        ' At 1:2 the pose yaw 0.25 and pitch 0.5 is read as 0.125 and 0.25.
        Assert.Equal({0.125, 0.25, 0.0}, Pose(main, "360,140 330,200 390,200"))
        main.Close()
    End Sub

    ''' <summary>
    ''' The yaw, pitch and roll (1 is 45 degrees) that the head was last drawn turned by, read back
    ''' from its world transform (roll, then pitch, then yaw).
    ''' </summary>
    Private Shared Function Drawn(main As frmMain) As Double()
        Dim w = main.d3dDevice.Transform.World
        ' Yaw comes from Atan2 of the third row, pitch from minus Asin of M32, roll from Atan2 of
        ' M12 and M22. Each is divided by π/4 and rounded to two places, so a 45° turn reads as 1.
        Return {Math.Atan2(w.M31, w.M33), -Math.Asin(w.M32), Math.Atan2(w.M12, w.M22)}.Select(Function(a) Math.Round(a / (Math.PI / 4), 2)).ToArray()
    End Function

    <Fact>
    Public Sub TheHeadIsDrawnTurnedByTheInputThatSourceChooses()
        Dim stick = Path.GetTempFileName()
        ' The joystick axes at their bottom, top and a quarter of the range are drawn as yaw -1,
        ' pitch 1 and roll -0.5.
        File.WriteAllText(stick, "0 65535 16384 0 0 0")
        Environment.SetEnvironmentVariable("TRACKSKULL_JOYSTICK_FILE", stick)
        ' These markers lie 80 pixels right of the centred clip, which the camera reads as yaw
        ' 0.5.
        Dim main = Connected("400,200 370,260 430,260")
        main.btnJSConnect.PerformClick()
        main.radJoystick.Checked = True
        ' The longer pump lets the drawn head catch up with the joystick before the transform is
        ' read.
        Pump(1500)
        Assert.Equal({-1.0, 1.0, -0.5}, Drawn(main))

        ' Switching the source to the camera makes the head follow the marker pose instead.
        main.radCamera.Checked = True
        Pump(600)
        Assert.Equal({0.5, 0.0, 0.0}, Drawn(main))
        main.Close()
        Environment.SetEnvironmentVariable("TRACKSKULL_JOYSTICK_FILE", Nothing)
    End Sub

    <Fact>
    Public Sub WithNoCameraConnectSaysNoneWasFound()
        ' Without the camera file there is no camera to find, so connecting shows the message and
        ' the button stays on Connect.
        Environment.SetEnvironmentVariable("TRACKSKULL_CAMERA_FILE", Nothing)
        Dim main As New frmMain
        main.Show()
        Assert.Equal({"Camera Not Found: No TrackIR camera was found. Make sure it is plugged in."}, UI.Run(Sub() main.btnIRConnect.PerformClick()))
        Assert.Equal("Connect", main.btnIRConnect.Text)
        main.Close()
    End Sub
End Class
