''' <summary>
''' Tests of recording, replay, export and audio sync. xUnit builds a new instance for each test, so
''' the constructor shows a fresh form and Dispose closes it and deletes the folder with everything
''' written into it. Record starts the record loop, drives the sliders from a second timer and
''' presses Stop. LoadAudio and Export go through the Browse and Save file dialogs.
''' </summary>
Public Class RecordTests
    Implements IDisposable
    Private ReadOnly form As New frmMain
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' Pumps the message loop until done, as the program's own loop runs inside a timer tick.
    ''' </summary>
    Private Shared Sub PumpUntil(done As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim clock = Stopwatch.StartNew()
        Do Until done() OrElse clock.Elapsed.TotalSeconds > seconds
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        ' Asserting after the wait fails the test when the deadline passed before done turned
        ' true.
        Assert.True(done())
    End Sub

    ''' <summary>
    ''' Records while a timer ticks: stepper gets the tick's number and answers whether to go on,
    ''' and then the timer presses Stop.
    ''' </summary>
    Private Sub Record(interval As Integer, stepper As Func(Of Integer, Boolean))
        Dim ticks = 0
        Dim mover As New Timer With {.Interval = interval}
        AddHandler mover.Tick, Sub()
                                   ticks += 1
                                   If Not stepper(ticks) Then
                                       ' Disposing the mover first stops further ticks, so Stop is
                                       ' pressed once.
                                       mover.Dispose()
                                       form.btnStop.PerformClick()
                                   End If
                               End Sub
        form.btnStart.PerformClick()
        mover.Start()
        PumpUntil(Function() form.btnStart.Enabled)
    End Sub

    ''' <summary>
    ''' Loads a WAV file of the given seconds of 8 kHz, 8-bit mono silence through Browse.
    ''' </summary>
    Private Sub LoadAudio(seconds As Integer)
        Dim wav = Path.Combine(folder, "silence.wav")
        Using w As New BinaryWriter(IO.File.Create(wav))
            ' The RIFF size is 36 plus the data bytes, so one second of audio gives 8036.
            w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + 8000 * seconds) : w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            ' The fmt chunk is 16 bytes: format 1 (PCM), one channel, 8000 samples and 8000 bytes
            ' a second, one-byte blocks, 8 bits.
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
            ' In 8-bit PCM, 128 is the midpoint, so the data is silence.
            w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(8000 * seconds) : w.Write(Enumerable.Repeat(CByte(128), 8000 * seconds).ToArray())
        End Using
        UI.Run(Sub() form.btnBrowse.PerformClick(), onForm:=Sub(f) FileDialogs.Pick(f, wav))
    End Sub

    Private Function Export() As String()
        Dim file = Path.Combine(folder, "rows.csv")
        UI.Run(Sub() form.btnSave.PerformClick(), onForm:=Sub(f) FileDialogs.Pick(f, file))
        Return IO.File.ReadAllLines(file)
    End Function

    <Fact>
    Public Sub ARecordingOfMovingSlidersReplaysTheSameValuesInOrder()
        Dim steps = {({20, 70, 10}), ({80, 30, 60}), ({35, 95, 25}), ({100, 0, 90})}
        Dim replayBlocked = True
        ' Steps every 250 ms, the first after the loop's start (500 ms after Record).
        Record(250, Function(tick)
                        ' And Not keeps this True only if Replay was disabled at every tick of the
                        ' recording.
                        replayBlocked = replayBlocked And Not form.btnReplay.Enabled
                        Dim i = tick - 4
                        If i >= 0 And i < steps.Length Then
                            form.tbAxisA.Value = steps(i)(0)
                            form.tbAxisB.Value = steps(i)(1)
                            form.tbAxisC.Value = steps(i)(2)
                        End If
                        ' The last step is set at tick 7. Tick 8 keeps recording it, and tick 9
                        ' returns False and presses Stop.
                        Return i <= steps.Length
                    End Function)
        Assert.True(replayBlocked)

        Dim seen As New List(Of Integer())
        ' Each step changes C, so reacting to C's change sees one entry per replayed step.
        AddHandler form.tbAxisC.ValueChanged, Sub() seen.Add({form.tbAxisA.Value, form.tbAxisB.Value, form.tbAxisC.Value})
        form.btnReplay.PerformClick()
        PumpUntil(Function() form.btnReplay.Enabled)

        ' The first entry is the centred 50 held before the steps began.
        Assert.Equal({({50, 50, 50})}.Concat(steps), seen)
    End Sub

    <Fact>
    Public Sub ExportWritesOneLineForEachRecordedRow()
        form.tbAxisA.Value = 100
        ' The first tick, at 1.2 seconds, returns False, so recording lasts about that long.
        Record(1200, Function(tick) tick < 1)
        ' The status bar shows the rows counted, every 500 ms.
        Threading.Thread.Sleep(600)
        Application.DoEvents()

        Dim lines = Export()

        Assert.EndsWith("Frames " & lines.Length, form.lblRecording.Text)
        Assert.InRange(lines.Length, 20, 50)
        ' Stop stopped the clock, so the time shown stays.
        Dim shown = form.lblRecording.Text
        Threading.Thread.Sleep(1100)
        Application.DoEvents()
        Assert.Equal(shown, form.lblRecording.Text)
        ' Columns follow dblReadings: yaw, pitch, roll, three axes, three buttons. Slider A at 100
        ' records axis 1, and the rest are 0.
        Assert.All(lines, Sub(line) Assert.Equal("0,0,0,1,0,0,0,0,0", line))
    End Sub

    <Fact>
    Public Sub RecordingWithSyncedAudioStopsByItselfAtTheAudiosEnd()
        LoadAudio(1)
        form.rbAudioSync.Checked = True

        Dim messages = UI.Run(Sub()
                                  form.btnStart.PerformClick()
                                  PumpUntil(Function() form.btnStart.Enabled)
                              End Sub)

        ' No Stop is pressed; the end of the one-second file stops the loop and shows this
        ' message.
        Assert.Equal({"End of Audio File Reached: Recording Complete"}, messages)
        Assert.InRange(Export().Length, 20, 45)
    End Sub

    <Fact>
    Public Sub WithPercentAdjustmentRecordPlaysTheAudioAndPacesTowardTheAdjustedRate()
        LoadAudio(5)
        form.rbTimeAdjust.Checked = True
        form.numTimeAdj.Value = -10
        Dim played = False
        Record(250, Function(tick)
                        played = played Or form.wmPlayer.Ctlcontrols.currentPosition > 0
                        ' Stopping at tick 14, about 3.5 seconds in, leaves time for several
                        ' pacing checks while the audio plays.
                        Return tick < 14
                    End Function)
        Assert.True(played)
        ' Rows came about 30 a second, more than 1 above the 27 that -10 % sets, so each check after
        ' the first 2 seconds lengthened the wait by 1 ms.
        Dim waitMS = CDbl(GetType(frmMain).GetField("dblWaitMS", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form))
        Assert.True(waitMS > 1000 / 30 + 1.5, waitMS.ToString())
    End Sub

    <Fact>
    Public Sub StopWithNothingRunningDoesNoHarm()
        Dim messages = UI.Run(Sub() form.btnStop.PerformClick())

        Assert.Empty(messages)
        ' Stop leaves both Start and Replay usable, and exporting with nothing recorded writes an
        ' empty file.
        Assert.True(form.btnStart.Enabled And form.btnReplay.Enabled)
        Assert.Empty(Export())
    End Sub
End Class
