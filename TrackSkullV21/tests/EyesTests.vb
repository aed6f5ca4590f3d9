''' <summary>
''' Two test classes check what a shown main window writes out. The first redirects the console to
''' see a time-adjustment line appear only once Debug is on, and saves a debug report through the
''' save dialog to find the chosen card in it. The second sends ENTTEC output to a temporary file,
''' raises key presses on the form and reads the eye bytes back from the file's end.
''' </summary>
Public Class EyesTests
    <Fact>
    Public Sub WithDebugOnChangingTheTimeAdjustmentWritesALineAndWithItOffNothing()
        Dim console As New StringWriter
        Dim out = System.Console.Out
        System.Console.SetOut(console)
        Using main As New frmMain
            main.Show()
            main.numTimeAdj.Value = 10
            Assert.Equal("", console.ToString())
            main.DebugToolStripMenuItem.PerformClick()
            main.numTimeAdj.Value = -10
            ' A -10 % adjustment of 30 frames a second gives 27. Removing carriage returns lets
            ' the check pass whichever line ending WriteLine used.
            Assert.Equal("Time Adjustment: 27" & vbLf, console.ToString().Replace(vbCr, ""))
        End Using
        System.Console.SetOut(out)
    End Sub

    <Fact>
    Public Sub SendDebugReportWritesTheSettingsFile()
        Dim report = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".tss")
        Using main As New frmMain
            main.Show()
            ' DialogResult.No answers the question that the card change raises, so SSC32 stays
            ' chosen for the report.
            UI.Run(Sub() main.cmbCard.Text = "SSC32", DialogResult.No)
            UI.Run(Sub() main.SendDebugInfoToolStripMenuItem.PerformClick(), onForm:=Sub(f) FileDialogs.Pick(f, report))
        End Using
        Assert.Contains("SSC32", File.ReadAllText(report))
    End Sub
End Class

Public Class EyesOnTheBoC
    Private Shared Function Key(f As frmMain, c As Char) As Boolean
        Dim e As New KeyPressEventArgs(c)
        ' OnKeyPress is protected, so it is called through reflection. It raises the form's
        ' KeyPress handlers, and e.Handled tells whether one of them took the key.
        GetType(Form).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {e})
        Return e.Handled
    End Function

    ''' <summary>
    ''' The eye address (23) and the one after it in the last DMX frame the ENTTEC interface got.
    ''' </summary>
    Private Shared Function Eyes(device As String) As Byte()
        Dim bytes = File.ReadAllBytes(device)
        ' A DMX frame is a start code plus 512 slots, so counting from 513 bytes before the end
        ' puts address n at offset n.
        Return {bytes(bytes.Length - 513 + 23), bytes(bytes.Length - 513 + 24)}
    End Function

    <Fact>
    Public Sub ColourLettersAndBrightnessDigitsGoToTheEyeAddresses()
        Dim device = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("TRACKSKULL_ENTTEC_FILE", device)
        Servo.WithMain(Sub(f)
                           Servo.Channels(11)
                           Servo.Choose(f, "DMX BoC", "ENTTEC_Open")
                           ' Not connected, the keys are left to the focused box.
                           Assert.False(Key(f, "r"c) Or Key(f, "7"c))
                           f.btnConnect.PerformClick()
                           Assert.True(Key(f, "r"c))
                           Assert.True(Key(f, "7"c))
                           Assert.Equal(New Byte() {7, 1}, Eyes(device))
                           Assert.Equal("7", f.lblBright.Text)

                           f.GreenGOr2ToolStripMenuItem.PerformClick()
                           f.Dim5ToolStripMenuItem.PerformClick()
                           Assert.Equal(New Byte() {5, 2}, Eyes(device))

                           Dim sent = File.ReadAllBytes(device).Length
                           Assert.False(Key(f, "z"c))
                           Assert.False(Key(f, "?"c))
                           ' Unknown keys go unhandled and add no bytes, so the file keeps its
                           ' length.
                           Assert.Equal(sent, File.ReadAllBytes(device).Length)
                           f.btnConnect.PerformClick()
                       End Sub)
        Environment.SetEnvironmentVariable("TRACKSKULL_ENTTEC_FILE", Nothing)
    End Sub
End Class
