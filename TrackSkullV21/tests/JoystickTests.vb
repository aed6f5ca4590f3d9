Imports System.Reflection

''' <summary>
''' Each test sets the joystick file variable before building the form, and CloseMain clears it so
''' the next test starts with none.
''' </summary>
Public Class JoystickTests
    ''' <summary>
    ''' Shows a main window with the stand-in's joystick attached when line is given (its file
    ''' holding that line), and with none attached when line is Nothing.
    ''' </summary>
    Private Shared Function OpenMain(line As String) As frmMain
        Dim joystickFile As String = Nothing
        If line IsNot Nothing Then
            joystickFile = Path.GetTempFileName()
            File.WriteAllText(joystickFile, line)
        End If
        ' Setting the variable to Nothing removes it, which is how OpenMain(Nothing) leaves no
        ' joystick attached.
        Environment.SetEnvironmentVariable("TRACKSKULL_JOYSTICK_FILE", joystickFile)
        Dim main As New frmMain
        main.Show()
        Return main
    End Function

    Private Shared Sub CloseMain(main As frmMain)
        main.Close()
        Environment.SetEnvironmentVariable("TRACKSKULL_JOYSTICK_FILE", Nothing)
    End Sub

    Private Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(5)
        ' DoEvents lets the form's timer ticks run between checks, and after five seconds the loop
        ' gives up.
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        ' The condition is read once more, so the result matches the state at the moment of
        ' return.
        Return condition()
    End Function

    Private Shared Function Status(main As frmMain) As String
        ' Searching all children finds the label at any depth. Indexing (0) throws if no control
        ' has that name.
        Return main.Controls.Find("lblJSStatus", True)(0).Text
    End Function

    <Fact>
    Public Sub ConnectShowsTheJoystickConnectedAndDisconnectUndoesIt()
        Dim main = OpenMain("32768 32768 32768 0 0 0")
        Try
            ' UI.Run returns the messages shown, so Empty means connecting raised no message box.
            Assert.Empty(UI.Run(Sub() main.btnJSConnect.PerformClick()))
            Assert.Equal("Disconnect", main.btnJSConnect.Text)
            Assert.Equal("Currently" & vbCrLf & "connected...", Status(main))
            Assert.True(main.tmrJoyStick.Enabled)

            main.btnJSConnect.PerformClick()
            Assert.Equal("Connect", main.btnJSConnect.Text)
            Assert.Equal("Currently not" & vbCrLf & "connected...", Status(main))
            Assert.False(main.tmrJoyStick.Enabled)
        Finally
            CloseMain(main)
        End Try
    End Sub

    <Fact>
    Public Sub SlidersAndButtonPanelsFollowTheJoystickThroughTheChosenFilter()
        ' Raw axes run from 0 to 65535. 13107 is 0.2 of that range, or -0.6 on the -1 to 1 scale,
        ' and 52428 is 0.8, or 0.6. Buttons 1 0 1 should light the panels green, red, green.
        Dim main = OpenMain("65535 13107 52428 1 0 1")
        Try
            main.cmbFilterJS.SelectedIndex = 1
            main.btnJSConnect.PerformClick()
            ' Filter 1 squares the size: -0.6 and 0.6 become -0.36 and 0.36, shown as 32 and 68.
            Assert.True(WaitFor(Function() main.tbAxisA.Value = 100 AndAlso main.tbAxisB.Value = 32 AndAlso main.tbAxisC.Value = 68))
            Assert.Equal({Drawing.Color.Green, Drawing.Color.Red, Drawing.Color.Green}, {main.pnl1.BackColor, main.pnl2.BackColor, main.pnl3.BackColor})

            ' Rewriting the file while connected changes what the next tick reads. 0 gives -1 and
            ' slider 0, 32768 gives about 0 and slider 50, and 65535 gives 100.
            File.WriteAllText(Environment.GetEnvironmentVariable("TRACKSKULL_JOYSTICK_FILE"), "0 32768 65535 0 1 0")
            Assert.True(WaitFor(Function() main.tbAxisA.Value = 0 AndAlso main.tbAxisB.Value = 50 AndAlso main.tbAxisC.Value = 100))
            Assert.Equal({Drawing.Color.Red, Drawing.Color.Green, Drawing.Color.Red}, {main.pnl1.BackColor, main.pnl2.BackColor, main.pnl3.BackColor})
        Finally
            CloseMain(main)
        End Try
    End Sub

    <Fact>
    Public Sub ConnectWithNoJoystickAttachedSaysNoneWasFound()
        Dim main = OpenMain(Nothing)
        Try
            Dim messages = UI.Run(Sub() main.btnJSConnect.PerformClick())
            ' Each message reads as title, colon, text.
            Assert.Equal({"Joystick Not Found: No joystick was found. Please make sure it is plugged in."}, messages)
            Assert.Equal("Connect", main.btnJSConnect.Text)
            Assert.False(main.tmrJoyStick.Enabled)
        Finally
            CloseMain(main)
        End Try
    End Sub

    <Fact>
    Public Sub FilterLevelsKeepTheEndsAndTheSignAndFlattenTheCentreMoreEachLevel()
        Dim main As New frmMain
        ' FilterIt is private, so it is reached by reflection on a form that is never shown.
        Dim filter = Function(v As Double, level As Integer) CDbl(GetType(frmMain).GetMethod("FilterIt", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, New Object() {v, level}))
        ' Level 0 leaves a value as it is.
        Assert.Equal(0.3, filter(0.3, 0))
        For level = 0 To 3
            Assert.Equal({-1.0, 0.0, 1.0}, {filter(-1, level), filter(0, level), filter(1, level)})
            Assert.True(filter(-0.5, level) < 0)
        Next
        For level = 1 To 3
            ' At 0.5 each level gives a smaller result than the one before, which is the
            ' flattening near the centre.
            Assert.True(filter(0.5, level) < filter(0.5, level - 1))
        Next
        main.Dispose()
    End Sub

    <Fact>
    Public Sub ViewFilterLevelsShowsTheFilterLevelsPicture()
        Dim main = OpenMain(Nothing)
        Dim picture As Drawing.Image = Nothing
        UI.Run(Sub() main.btnFilter.PerformClick(), onForm:=Sub(f)
                                                              ' Single fails unless the opened window holds
                                                              ' exactly one PictureBox. Closing it ends the dialog
                                                              ' that the click opened.
                                                              picture = f.Controls.OfType(Of PictureBox)().Single().Image
                                                              f.Close()
                                                          End Sub)
        Assert.NotNull(picture)
        CloseMain(main)
    End Sub
End Class
