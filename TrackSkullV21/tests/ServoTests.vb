Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' A virtual serial cable: socat joins Port to a peer pty, whose bytes a thread gathers as Text (one
''' character a byte). Opening Port under Mono needs tests/ptyioctl.c preloaded (test.sh does it).
''' </summary>
Friend Class Cable
    Implements IDisposable
    Public Const Port = "/dev/ttyUSB77"
    Private Const Peer = "/tmp/ttyUSB77.peer"
    Private ReadOnly socat As Process
    ''' <summary>
    ''' Both the reader thread and the test thread use this list, so every access is guarded by
    ''' SyncLock on the list itself.
    ''' </summary>
    Private ReadOnly received As New List(Of Char)

    Public Sub New()
        ' socat joins two new pseudo-terminals and links them at Port and Peer; raw with echo off,
        ' so bytes pass unchanged and nothing written to Port comes back to the program.
        socat = Process.Start("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & Peer)
        ' Wait gives up after five seconds without failing, so if socat never makes the links, the
        ' failure shows up as the FileStream open on the next line.
        Servo.Wait(Function() File.Exists(Port) And File.Exists(Peer))
        Dim stream As New FileStream(Peer, FileMode.Open, FileAccess.Read)
        Dim reader As New Threading.Thread(Sub()
                                               Dim buffer(4095) As Byte, n As Integer
                                               Try
                                                   Do
                                                       ' Read blocks until bytes arrive and returns 0 at
                                                       ' end of stream, which ends the loop; an exception
                                                       ' once socat is killed is swallowed by the empty
                                                       ' Catch, so the thread simply stops.
                                                       n = stream.Read(buffer, 0, buffer.Length)
                                                       SyncLock received
                                                           ' Each byte becomes the char with the same code (0
                                                           ' to 255), so tests can build expected output with
                                                           ' ChrW: byte 255 reads back as ChrW(255).
                                                           received.AddRange(buffer.Take(n).Select(Function(b) ChrW(b)))
                                                       End SyncLock
                                                   Loop While n > 0
                                               Catch
                                               End Try
                                           End Sub) With {.IsBackground = True}
        ' A background thread, so a read still blocked on the pty does not keep the test process
        ' alive.
        reader.Start()
    End Sub

    Public Function Text() As String
        SyncLock received
            ' Returns a copy taken under the lock, so callers never see the list while the reader
            ' is adding to it.
            Return New String(received.ToArray)
        End SyncLock
    End Function

    ''' <summary>
    ''' Drops everything gathered so far, so later checks see only output sent after this call.
    ''' </summary>
    Public Sub Clear()
        SyncLock received
            received.Clear()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Polls for up to five seconds, then asserts, so a timeout fails with the expected and
    ''' received text instead of passing silently.
    ''' </summary>
    Public Sub WaitFor(expected As String)
        Servo.Wait(Function() Text.Contains(expected))
        Assert.Contains(expected, Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Sends kill to socat, waits for the kill command itself, then waits for socat to exit.
        Process.Start("kill", socat.Id.ToString).WaitForExit()
        socat.WaitForExit()
    End Sub
End Class

Public Class Servo
    ''' <summary>
    ''' Checks done every 10 ms while pumping the message loop, so form timers and events run on
    ''' this thread; after 5000 ms it returns without failing, so callers must assert afterwards.
    ''' </summary>
    Friend Shared Sub Wait(done As Func(Of Boolean))
        Dim clock = Stopwatch.StartNew()
        Do Until done() Or clock.ElapsedMilliseconds > 5000
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' The window is closed in Finally, so a failing assertion inside action still closes it.
    ''' </summary>
    Friend Shared Sub WithMain(action As Action(Of frmMain))
        Dim f As New frmMain
        f.Show()
        Try
            action(f)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enables exactly the given puppet channels; channels 0-8 go to the servo of their own number.
    ''' </summary>
    Friend Shared Sub Channels(ParamArray enabled() As Integer)
        ' Goes over channels 0 to 12; only 0 to 8 get a servo number and only 0 to 5 a reverse
        ' box. For example, Channels(0, 3, 4, 5) enables those four and disables the other nine.
        For c = 0 To 12
            pEnable(c).Checked = enabled.Contains(c)
            If c <= 8 Then pServo(c).Value = c
            If c <= 5 Then pReverse(c).Checked = False
        Next
    End Sub

    Friend Shared Function Choose(f As frmMain, card As String, port As String) As List(Of String)
        ' The port is set first, so the card change inside UI.Run sees it; the reset prompt raised
        ' by the card change is answered Yes and its messages are returned.
        f.cmbCOMPort.SelectedItem = port
        Return UI.Run(Sub() f.cmbCard.SelectedItem = card, DialogResult.Yes)
    End Function

    <Fact>
    Public Sub ChoosingAControllerSetsItsRangeAndOffersToResetTheServoValues()
        WithMain(Sub(f)
                     Assert.Equal({"Reset Servo Values: Do you want to RESET all Servo values to DEFAULT values for the selected Controller Type?"}, UI.Run(Sub() f.cmbCard.SelectedItem = "Pololu", DialogResult.Yes))
                     ' Answering Yes put the Pololu range into the servo fields: min 500, default
                     ' 3000, max 5500.
                     Assert.Equal({"500", "3000", "5500"}, {pMin(3).Text, pDefault(5).Text, pMax(8).Text})
                     ' Answering No to the same prompt for SV203 must leave the Pololu values in
                     ' place, as the next line checks.
                     UI.Run(Sub() f.cmbCard.SelectedItem = "SV203", DialogResult.No)
                     Assert.Equal({"500", "3000", "5500"}, {pMin(3).Text, pDefault(5).Text, pMax(8).Text})
                 End Sub)
    End Sub

    <Fact>
    Public Sub PuppetModeDrivesAnSSC32AndAMiniSSCOnAVirtualSerialPort()
        WithMain(Sub(f)
                     Using cable As New Cable
                         ' Refresh lists ports again, so the cable's link, made after the window
                         ' opened, appears in the list.
                         f.btnRefresh.PerformClick()
                         Assert.Contains(Cable.Port, f.cmbCOMPort.Items.Cast(Of String))
                         Channels(0, 3, 4, 5)
                         Dim ff = ChrW(255), nul = vbNullChar
                         ' Each entry holds a card, what it sends on connect with the axes
                         ' centred, and what it sends after axis A goes to 100 and B to 0. SSC32
                         ' sends "#channel P pulse" and a carriage return; miniSSC sends 255, the
                         ' channel and a position byte. The centre is 1500 or 127; after the move,
                         ' channel 3 is at 2500 or 254, channel 4 at 500 or 0, and channels 5 and
                         ' 0 stay centred.
                         Dim expected = {({"SSC32", "#0P1500" & vbCr & "#3P1500" & vbCr & "#4P1500" & vbCr & "#5P1500" & vbCr, "#3P2500" & vbCr & "#4P500" & vbCr & "#5P1500" & vbCr & "#0P1500" & vbCr}),
                                         ({"miniSSC", ff & nul & ChrW(127) & ff & ChrW(3) & ChrW(127) & ff & ChrW(4) & ChrW(127) & ff & ChrW(5) & ChrW(127), ff & ChrW(3) & ChrW(254) & ff & ChrW(4) & nul & ff & ChrW(5) & ChrW(127) & ff & nul & ChrW(127)})}
                         For Each e In expected
                             Choose(f, e(0), Cable.Port)
                             f.btnConnect.PerformClick()
                             cable.WaitFor(e(1))
                             ' StartsWith checks that the centred frame is the very first thing
                             ' sent after connecting, not only somewhere in the output.
                             Assert.StartsWith(e(1), cable.Text)
                             f.tbAxisA.Value = 100
                             f.tbAxisB.Value = 0
                             cable.WaitFor(e(2))
                             f.btnConnect.PerformClick()
                             Assert.Equal("  Click to Connect", f.btnConnect.Text)
                             ' After disconnecting, the output is cleared and the loop pumped for
                             ' 300 ms; the empty text shows that sending stopped.
                             cable.Clear()
                             Threading.Thread.Sleep(300)
                             Application.DoEvents()
                             Assert.Equal("", cable.Text)
                             ' Centres both axes again, so the next card starts from the same
                             ' centred frame.
                             f.tbAxisA.Value = 50
                             f.tbAxisB.Value = 50
                         Next
                     End Using
                 End Sub)
    End Sub

    <Fact>
    Public Sub InPuppetModeChannels3To8FollowTheJoystickAnd0To2TheHead()
        Dim stick = Path.GetTempFileName(), markers = Path.GetTempFileName()
        ' The joystick file puts the axes at their top, bottom and centre values and presses
        ' buttons 1 and 3.
        File.WriteAllText(stick, "65535 0 32768 1 0 1")
        ' These markers lie 40 pixels right of and 60 pixels above the centred clip, as
        ' TrackingTests uses.
        File.WriteAllText(markers, "360,140 330,200 390,200")
        ' The environment variables make the program read the joystick and the camera from these
        ' files.
        Environment.SetEnvironmentVariable("TRACKSKULL_JOYSTICK_FILE", stick)
        Environment.SetEnvironmentVariable("TRACKSKULL_CAMERA_FILE", markers)
        WithMain(Sub(f)
                     Using cable As New Cable
                         f.btnRefresh.PerformClick()
                         Channels(0, 1, 2, 3, 4, 5, 6, 7, 8)
                         Choose(f, "SSC32", Cable.Port)
                         ' No smoothing, so the servos take the tracked values at once instead of
                         ' easing towards them.
                         f.tbSmoothing.Value = 0
                         ' The joystick and the camera are connected before the servos, so the
                         ' first frames already carry their values.
                         f.btnJSConnect.PerformClick()
                         f.btnIRConnect.PerformClick()
                         f.btnConnect.PerformClick()
                         ' Yaw 0.25 and pitch 0.5 from the markers; axes at their ends and centre; buttons 1 and 3 pressed.
                         cable.WaitFor("#3P2500" & vbCr & "#4P500" & vbCr & "#5P1500" & vbCr & "#6P2500" & vbCr & "#7P500" & vbCr & "#8P2500" & vbCr & "#0P1750" & vbCr & "#1P2000" & vbCr & "#2P1500" & vbCr)
                         f.btnConnect.PerformClick()
                     End Using
                 End Sub)
        ' Clears the variables, so later tests open windows without these files.
        Environment.SetEnvironmentVariable("TRACKSKULL_JOYSTICK_FILE", Nothing)
        Environment.SetEnvironmentVariable("TRACKSKULL_CAMERA_FILE", Nothing)
    End Sub

    <Fact>
    Public Sub LORStartAndKeepAliveGoOut()
        WithMain(Sub(f)
                     Using cable As New Cable
                         f.btnRefresh.PerformClick()
                         Channels(3)
                         Choose(f, "LOR", Cable.Port)
                         f.btnConnect.PerformClick()
                         Dim heartbeat = vbNullChar & ChrW(255) & ChrW(&H81) & "V" & vbNullChar
                         ' Unit 1, set intensity 0x79 (the default 50 of 0-100) on circuit 3 (0x82).
                         cable.WaitFor(heartbeat & vbNullChar & ChrW(1) & ChrW(3) & ChrW(&H79) & ChrW(&H82) & vbNullChar)
                         ' Waiting for the tail of the intensity command followed by the heartbeat
                         ' shows that the keep-alive goes on after the command.
                         cable.WaitFor(ChrW(&H82) & vbNullChar & heartbeat)
                         f.btnConnect.PerformClick()
                     End Using
                 End Sub)
    End Sub

    ''' <summary>
    ''' Connects, moves axis A to its maximum for a few ticks, disconnects, and returns the frames
    ''' written to the ENTTEC interface, checking there is one a tick beside the extra ones.
    ''' </summary>
    Private Shared Function Frames(f As frmMain, device As String, size As Integer, extra As Integer) As List(Of Byte())
        ' Empties the device file, so only frames written during this call are read back.
        File.WriteAllBytes(device, {})
        Dim ticks = 0
        ' Counts tmrPuppet ticks through an extra handler that is removed again after
        ' disconnecting, so one call's handler does not count the next call's ticks.
        Dim count As EventHandler = Sub() ticks += 1
        AddHandler f.tmrPuppet.Tick, count
        f.btnConnect.PerformClick()
        f.tbAxisA.Value = 100
        ' At least three ticks, so there is more than one frame after axis A moved; the wait gives
        ' up after five seconds.
        Wait(Function() ticks >= 3)
        f.btnConnect.PerformClick()
        RemoveHandler f.tmrPuppet.Tick, count
        f.tbAxisA.Value = 50
        Dim bytes = File.ReadAllBytes(device)
        ' The file must hold whole frames only. For example, with 518-byte frames, three ticks and
        ' one extra give 4 frames, 2072 bytes.
        Assert.Equal(0, bytes.Length Mod size)
        Assert.Equal(ticks + extra, bytes.Length \ size)
        ' Cuts the bytes into consecutive frames of size bytes each.
        Return Enumerable.Range(0, bytes.Length \ size).Select(Function(i) bytes.Skip(i * size).Take(size).ToArray).ToList
    End Function

    <Fact>
    Public Sub DMXCardsSendOneFrameATickThroughTheENTTECInterfaces()
        Dim device = Path.GetTempFileName()
        ' Points the program's ENTTEC output at the temporary file, so the frames it writes can be
        ' read back.
        Environment.SetEnvironmentVariable("TRACKSKULL_ENTTEC_FILE", device)
        WithMain(Sub(f)
                     ' DMX 8bit through the DMX USB Pro: label 6, length 513, start code 0, channel 3 at byte 7.
                     Channels(3)
                     Choose(f, "DMX 8bit", "ENTTEC_Pro")
                     Dim pro = Frames(f, device, 518, 1)
                     ' Every frame carries the same header and end byte: 513 is 0x0201, sent low
                     ' byte first as 1 then 2; 4 header bytes, 513 data bytes and the end byte
                     ' make 518.
                     Assert.All(pro, Sub(m) Assert.Equal(New Byte() {&H7E, 6, 1, 2, 0, &HE7}, {m(0), m(1), m(2), m(3), m(4), m(517)}))
                     ' Channel 3 holds 128 in the first frame and 255 in the last, after axis A
                     ' moved to its top.
                     Assert.Equal(New Byte() {128, 255}, {pro.First()(7), pro.Last()(7)})

                     ' DMX BoC through the Open DMX USB: power relay on 1, eyes on 23, battle switch on 38, and
                     ' channel 3 as 16 bits on 3 and 4. Connecting sends 3 frames, disconnecting 2.
                     Channels(3, 9, 10, 11)
                     ' The value 200 set here turns up at byte 23 of the third frame, where the
                     ' eyes go.
                     pValue(0).Value = 200
                     Choose(f, "DMX BoC", "ENTTEC_Open")
                     ' Open DMX USB frames have no header: a start code and 512 channels, 513
                     ' bytes.
                     Dim open = Frames(f, device, 513, 5)
                     ' The third frame is the last one sent on connecting; bytes 3 and 4 hold 2
                     ' and 238, high byte first, which is 2 × 256 + 238 = 750.
                     Assert.Equal(New Byte() {0, 0, 2, 238, 200, 255}, {open(2)(0), open(2)(1), open(2)(3), open(2)(4), open(2)(23), open(2)(38)})
                     ' The last tick's frame, before the two frames sent on disconnecting, has 4 ×
                     ' 256 + 226 = 1250 on channels 3 and 4 after axis A moved.
                     Assert.Equal(New Byte() {4, 226}, {open(open.Count - 3)(3), open(open.Count - 3)(4)})
                     ' The last frame sent on disconnecting holds 255 on byte 1 and 0 on byte 38.
                     Assert.Equal(New Byte() {255, 0}, {open.Last()(1), open.Last()(38)})
                 End Sub)
        Environment.SetEnvironmentVariable("TRACKSKULL_ENTTEC_FILE", Nothing)
    End Sub

    <Fact>
    Public Sub ConnectRefusesAMismatchedControllerAndPort()
        ' Sets the ENTTEC output to a temporary file for the ENTTEC port cases.
        Environment.SetEnvironmentVariable("TRACKSKULL_ENTTEC_FILE", Path.GetTempFileName())
        Using cable As New Cable
            WithMain(Sub(f)
                         f.btnRefresh.PerformClick()
                         ' Each case pairs a card with a port that does not match it: no port at
                         ' all, a DMX card on a serial port, and a serial card on an ENTTEC port.
                         ' Each must give one message and leave the button unconnected.
                         For Each t In {({"SSC32", Nothing, "Please select a Controller and Port."}),
                                        ({"DMX 8bit", Cable.Port, "DMX controllers must connect via an ENTTEC port."}),
                                        ({"SSC32", "ENTTEC_Open", "Non-DMX controllers must connect via a com port (not ENTTEC)"})}
                             Choose(f, t(0), t(1))
                             Assert.Equal({"Controller/Port Mismatch: " & t(2)}, UI.Run(Sub() f.btnConnect.PerformClick()))
                             Assert.Equal("  Click to Connect", f.btnConnect.Text)
                         Next
                         ' A DMX card on an ENTTEC port is a valid pair, so connecting shows no
                         ' message and the button offers to disconnect.
                         Choose(f, "DMX 8bit", "ENTTEC_Open")
                         Assert.Empty(UI.Run(Sub() f.btnConnect.PerformClick()))
                         Assert.Equal("  Click to Disconnect", f.btnConnect.Text)
                         f.btnConnect.PerformClick()
                     End Sub)
        End Using
        Environment.SetEnvironmentVariable("TRACKSKULL_ENTTEC_FILE", Nothing)
    End Sub

    <Fact>
    Public Sub TestCommunicationConnectsMovesOneServoAndDisconnects()
        Using cable As New Cable
            Dim t As New frmTest
            t.Show()
            ' This combo box is found by name among the form's controls.
            CType(t.Controls.Find("cmbCOMPort", True)(0), ComboBox).SelectedItem = Cable.Port
            t.cmbController.SelectedItem = "DMX 8bit"
            ' frmTest refuses the DMX card on a serial port with its own message and stays
            ' disconnected.
            Assert.Equal({": DMX controllers must be connected via an ENTTEC port."}, UI.Run(Sub() t.btnConnect.PerformClick()))
            Assert.False(t.servoController.isConnected)
            t.cmbController.SelectedItem = "SSC32"
            t.btnConnect.PerformClick()
            Assert.True(t.servoController.isConnected)
            ' Go with empty fields is refused; a servo typed as a word gets the same message.
            Assert.Equal({"Missing values: Please enter a Servo and Position #."}, UI.Run(Sub() t.btnGo.PerformClick()))
            t.txtServo.Text = "two"
            t.txtPosition.Text = "1234"
            Assert.Equal({"Missing values: Please enter a Servo and Position #."}, UI.Run(Sub() t.btnGo.PerformClick()))
            t.txtServo.Text = "2"
            t.txtPosition.Text = "1234"
            t.btnGo.PerformClick()
            ' Servo 2 at 1234 goes out as one SSC32 command.
            cable.WaitFor("#2P1234" & vbCr)
            t.btnDisconnect.PerformClick()
            ' Or combines both checks, so both must be False.
            Assert.False(t.servoController.isConnected Or t.btnGo.Enabled)
            t.Close()
        End Using
    End Sub

    <Fact>
    Public Sub HelmsmanLinkHearsStopBeforeConnectingAndLinkAfterDisconnecting()
        Environment.SetEnvironmentVariable("TRACKSKULL_ENTTEC_FILE", Path.GetTempFileName())
        ' The listener is bound before the window opens, so no packet sent while connecting is
        ' lost; the five-second timeout makes Receive throw instead of hanging.
        Using listener As New UdpClient(New IPEndPoint(IPAddress.Loopback, 18342))
            listener.Client.ReceiveTimeout = 5000
            WithMain(Sub(f)
                         ' Only channel 12 is enabled for this check.
                         Channels(12)
                         Choose(f, "DMX 8bit", "ENTTEC_Pro")
                         f.btnConnect.PerformClick()
                         f.btnConnect.PerformClick()
                     End Sub)
            Dim from As IPEndPoint = Nothing
            ' STOP is sent on connecting and LINK on disconnecting, and they are received in that
            ' order.
            Assert.Equal("SETT_STOP", Text.Encoding.ASCII.GetString(listener.Receive(from)))
            Assert.Equal("SETT_LINK", Text.Encoding.ASCII.GetString(listener.Receive(from)))
        End Using
        Environment.SetEnvironmentVariable("TRACKSKULL_ENTTEC_FILE", Nothing)
    End Sub
End Class
