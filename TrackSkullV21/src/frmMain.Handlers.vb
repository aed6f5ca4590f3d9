' Event handlers of the main form that connect a servo controller, turn head-tracking and joystick
' input into servo positions, and record or replay that input at a paced rate. On connect the
' chosen card and port are checked, the port is opened, enabled servos go to their defaults and
' tmrPuppet starts. tmrJoyStick_Tick writes dblAxis and bolBtns, and tmrRecord_Tick stores or
' restores valueX_Yaw, valueY_Pitch, valueZ_Roll, dblAxis and bolBtns in dblReadings.
' tmrPuppet_Tick reads those shared fields, scales them around each slot's default and clamps them
' into min/max. tmrFPS_Tick tunes dblWaitMS, which paces the record loop, and bolFirst keeps
' cmbCard_SelectedIndexChanged from prompting while settings load.
Imports CameraManagerNet
Imports System.Threading
Imports System.Net.Sockets
Imports System.Text

Partial Public Class frmMain
    Inherits Form

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        fillPorts()

        ' Defaults are set before LoadSettingsINI, so stored settings override these first items.
        cmbBaudRate.SelectedIndex = 0
        cmbFilterHT.SelectedIndex = 0
        cmbFilterJS.SelectedIndex = 0
        cmbRatio.SelectedIndex = 0

        ' bolFirst is True while cmbCard changes here and during loading, so
        ' cmbCard_SelectedIndexChanged sets limits without asking to reset every servo value.
        bolFirst = True
        cmbCard.SelectedIndex = 0
        LoadSettingsINI()
        bolFirst = False
    End Sub

    Private Sub frmMain_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Settings are saved first, then each timer is stopped before its device is closed, so no
        ' later tick runs against a closed port or tracker. The joystick is only touched when it
        ' was connected.
        SaveSettingsINI()

        tmrPuppet.Stop()
        servoController.closePort()
        tmrTrackIR.Stop()
        trackIR.Disconnect()
        If bolJoystickConnected Then
            tmrJoyStick.Stop()
            joystick.Disconnect()
        End If
    End Sub

    ''' <summary>
    ''' The serial ports, then the ENTTEC interfaces when one is attached.
    ''' </summary>
    Private Sub fillPorts()
        cmbCOMPort.Items.Clear()
        cmbCOMPort.Items.AddRange(servoController.getPorts)
        ' Any exception from the ENTTEC check is swallowed, leaving the list with only the serial
        ' ports.
        Try
            If servoController.getENTTECs Then
                cmbCOMPort.Items.Add("ENTTEC_Open")
                cmbCOMPort.Items.Add("ENTTEC_Pro")
            End If
        Catch
            'do nothing
        End Try

        If cmbCOMPort.Items.Count > 0 Then
            ' Selecting the first item raises cmbCOMPort_SelectedIndexChanged, which sets whether
            ' the baud rate can be changed for that port.
            cmbCOMPort.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        fillPorts()
    End Sub

    Private Sub btnPuppetOptions_Click(sender As Object, e As EventArgs) Handles btnPuppetOptions.Click
        dlgPuppetOptions.ShowDialog()
    End Sub

    ''' <summary>
    ''' One button toggles the link: the first branch releases an open controller and the second
    ''' validates, opens and centres it. Both are refused while a recording runs.
    ''' </summary>
    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click

        Dim bytSend() As Byte = {}

        If bolRecord Then
            MessageBox.Show("Please stop recording before starting/stopping Puppet Mode.", "Currently Recording...", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Return
        End If

        ' The current card and port are copied into the controller before either branch, because
        ' both branches test selectedCard.
        servoController.selectedCard = cmbCard.Text
        servoController.selectedPort = cmbCOMPort.Text

        If servoController.isConnected Then
            tmrPuppet.Stop()

            trackIR.setRedLED(False)

            Select Case servoController.selectedCard
                Case "LOR"

            End Select

            ' Slot 9 is passed to toggleBOC8bit with 1 here and with 0 on connect. DMX cards
            ' follow it with sendDMX, as the puppet tick does after its moves.
            If pEnable(9).Checked = True Then
                servoController.toggleBOC8bit(CInt(pServo(9).Value), 1)

                If servoController.selectedCard.StartsWith("DMX") Then
                    servoController.sendDMX()
                End If
            End If

            If servoController.selectedCard.Contains("BoC") Then
                If pEnable(10).Checked = True Then
                    servoController.toggleBattleSwitch_Off(CInt(pServo(10).Value))
                End If
            End If

            ' Two Sleep(100) calls with UI messages pumped between them put a pause between the
            ' last commands and closePort, and the form stays responsive.
            Application.DoEvents()
            Sleep(100)
            Application.DoEvents()
            Sleep(100)
            Application.DoEvents()

            servoController.closePort()

            btnConnect.Text = "  Click to Connect"
            btnConnect.Image = My.Resources.icons8_disconnected_30

            setPuppetOptions(True)

            ' When slot 12 is enabled, a local UDP peer on loopback port 18342 gets "SETT_LINK"
            ' after the port is released and "SETT_STOP" before it is opened.
            If pEnable(12).Checked Then
                bytSend = System.Text.ASCIIEncoding.ASCII.GetBytes("SETT_LINK")
                udpClient.Send(bytSend, bytSend.Length, "127.0.0.1", 18342)
            End If
        Else

            ' Both names must be set, and card and port kinds must match. A card starting with
            ' "DMX" needs a port starting with "ENTTEC", and any other card needs a serial port.
            ' For example, "DMX 8bit" with "COM3" is rejected, and so is "SSC32" with
            ' "ENTTEC_Pro".
            If String.IsNullOrEmpty(cmbCard.Text) Or String.IsNullOrEmpty(cmbCOMPort.Text) Then
                MessageBox.Show("Please select a Controller and Port.", "Controller/Port Mismatch", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Exit Sub
            ElseIf (cmbCard.Text.StartsWith("DMX") And Not cmbCOMPort.Text.StartsWith("ENTTEC")) Then
                MessageBox.Show("DMX controllers must connect via an ENTTEC port.", "Controller/Port Mismatch", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Exit Sub
            ElseIf (Not cmbCard.Text.StartsWith("DMX") And cmbCOMPort.Text.StartsWith("ENTTEC")) Then
                MessageBox.Show("Non-DMX controllers must connect via a com port (not ENTTEC)", "Controller/Port Mismatch", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Exit Sub
            End If

            If pEnable(12).Checked Then
                'send stop to UDP
                bytSend = System.Text.ASCIIEncoding.ASCII.GetBytes("SETT_STOP")
                udpClient.Send(bytSend, bytSend.Length, "127.0.0.1", 18342)

                'give time to close port
                Sleep(1000)
            End If

            ' Parallax gets setParallax38K4 on the chosen port before opening;
            ' cmbCard_SelectedIndexChanged has already fixed its baud rate at 38400.
            If cmbCard.Text = "Parallax" Then
                servoController.setParallax38K4(cmbCOMPort.Text)
            End If

            If servoController.openPort(cmbCOMPort.Text, CInt(cmbBaudRate.Text)) Then

                ' LORStart runs only for the exact name "LOR". The LORPing in tmrPuppet_Tick tests
                ' Contains("LOR"), so it also covers "LOR (DMX)".
                If servoController.selectedCard = "LOR" Then
                    servoController.LORStart()
                End If

                If pEnable(9).Checked = True Then
                    servoController.toggleBOC8bit(CInt(pServo(9).Value), 0)

                    If servoController.selectedCard.StartsWith("DMX") Then
                        servoController.sendDMX()
                    End If
                End If

                If servoController.selectedCard.Contains("BoC") Then
                    If pEnable(10).Checked = True Then
                        servoController.toggleBattleSwitch_On(CInt(pServo(10).Value))
                    End If
                End If

                If servoController.selectedCard.Contains("BoC") Then
                    If pEnable(11).Checked = True Then
                        ' The brightness in pValue(0) is sent to the channel in pServo(11) and
                        ' mirrored in lblBright.
                        servoController.setEyeBrightness(CInt(pServo(11).Value), CInt(pValue(0).Value))
                        lblBright.Text = pValue(0).Value
                    End If
                End If

                btnConnect.Text = "  Click to Disconnect"
                btnConnect.Image = My.Resources.icons8_connected_30

                setPuppetOptions(False)

                ' All nine slots are read from the UI text boxes. Slots 0-2 are camera, 3-5
                ' joystick or trackbar axes and 6-8 buttons, so only the first six need a range.
                Dim valueAxisA_max(8), valueAxisA_min(8), valueAxisA_default(8) As Integer
                Dim valueAxisA_center(8), valueAxisA_servo(8), valueAxisA_range(5) As Integer
                Dim valueAxisA_enable(8) As Boolean

                For c = 0 To 8
                    valueAxisA_max(c) = CInt(pMax(c).Text)
                    valueAxisA_min(c) = CInt(pMin(c).Text)
                    valueAxisA_default(c) = CInt(pDefault(c).Text)
                    valueAxisA_servo(c) = CInt(pServo(c).Value)
                    valueAxisA_enable(c) = pEnable(c).Checked
                Next

                For lp = 0 To 5
                    If (valueAxisA_max(lp) - valueAxisA_default(lp)) > (valueAxisA_default(lp) - valueAxisA_min(lp)) Then
                        valueAxisA_range(lp) = (valueAxisA_max(lp) - valueAxisA_default(lp))
                    Else
                        valueAxisA_range(lp) = (valueAxisA_default(lp) - valueAxisA_min(lp))
                    End If

                    If pReverse(lp).Checked Then
                        valueAxisA_range(lp) = valueAxisA_range(lp) * -1
                    End If
                Next

                ' Each enabled slot moves to its default clamped into [min, max]. For example,
                ' default 2600 with max 2500 sends 2500.
                For c = 0 To 8
                    If valueAxisA_enable(c) Then
                        valueAxisA_center(c) = valueAxisA_default(c)

                        If valueAxisA_center(c) > valueAxisA_max(c) Then
                            valueAxisA_center(c) = valueAxisA_max(c)
                        End If

                        If valueAxisA_center(c) < valueAxisA_min(c) Then
                            valueAxisA_center(c) = valueAxisA_min(c)
                        End If

                        servoController.moveOneServo(valueAxisA_servo(c), valueAxisA_center(c))

                    End If
                Next

                ' DMX output goes out once, after every servo value has been set.
                If servoController.selectedCard.StartsWith("DMX") Then
                    servoController.sendDMX()
                End If

                ' The puppet timer starts only after the port opened and the servos were centred.
                tmrPuppet.Start()
            Else
                MessageBox.Show("Unable to connect to controller, make sure it is connected and the comm port/enttec device is available", "Open falied", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub tbSmoothing_Scroll(sender As Object, e As EventArgs) Handles tbSmoothing.ValueChanged
        ' The smoothing value is one more than the trackbar position, so position 0 gives 1.
        intSmooth = tbSmoothing.Value + 1
    End Sub

    Private Sub cmbCamera_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Sets the value range of the chosen controller and a middle value. For example, "SSC32" gives
    ''' 500/1500/2500 and "Pololu" 500/3000/5500. Parallax and both LOR cards force their baud rate
    ''' and lock it, and DMX cards lock it too. An unlisted name leaves min and max as they were and
    ''' the default at 0.
    ''' </summary>
    Private Sub cmbCard_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCard.SelectedIndexChanged

        Dim default_servo_val As Integer
        cmbBaudRate.Enabled = True

        servoController.selectedCard = cmbCard.Text
        servoController.selectedPort = cmbCOMPort.Text

        Select Case cmbCard.Text
            Case "miniSSC"
                servoController.minValue = 0
                default_servo_val = 127
                servoController.maxValue = 254
            Case "SV203"
                servoController.minValue = 1
                default_servo_val = 128
                servoController.maxValue = 255
            Case "Parallax"
                cmbBaudRate.Text = "38400"
                cmbBaudRate.Enabled = False
                servoController.minValue = 250
                default_servo_val = 750
                servoController.maxValue = 1250
            Case "Pololu"
                servoController.minValue = 500
                default_servo_val = 3000
                servoController.maxValue = 5500
            Case "SSC32"
                servoController.minValue = 500
                default_servo_val = 1500
                servoController.maxValue = 2500
            Case "DMX 8bit"
                servoController.minValue = 0
                default_servo_val = 128
                servoController.maxValue = 255
                cmbBaudRate.Enabled = False
            Case "DMX 16bit"
                servoController.minValue = 250
                default_servo_val = 750
                servoController.maxValue = 1250
                cmbBaudRate.Enabled = False
            Case "DMX BoC"
                servoController.minValue = 250
                default_servo_val = 750
                servoController.maxValue = 1250
                cmbBaudRate.Enabled = False
            Case "LOR"
                cmbBaudRate.Text = "57600"
                cmbBaudRate.Enabled = False
                servoController.minValue = 0
                default_servo_val = 50
                servoController.maxValue = 100
            Case "LOR (DMX)"
                cmbBaudRate.Text = "57600"
                cmbBaudRate.Enabled = False
                servoController.minValue = 0
                default_servo_val = 127
                servoController.maxValue = 255
        End Select

        ' When the user changes the card, they may reset min, default and max of all nine slots to
        ' the new card's values. During loading or import bolFirst skips this.
        If bolFirst = False Then
            If MessageBox.Show("Do you want to RESET all Servo values to DEFAULT values for the selected Controller Type?", "Reset Servo Values", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                For lp = 0 To 8
                    pMin(lp).Text = servoController.minValue
                    pDefault(lp).Text = default_servo_val
                    pMax(lp).Text = servoController.maxValue
                Next
            End If
        End If

    End Sub

    Private Sub cmbCOMPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCOMPort.SelectedIndexChanged
        ' ENTTEC devices ignore the baud rate, so its box is locked for them.
        If cmbCOMPort.Text.StartsWith("ENTTEC") Then
            cmbBaudRate.Enabled = False
        Else
            cmbBaudRate.Enabled = True
        End If
    End Sub

    Private Sub cmbFilterJS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFilterHT.SelectedIndexChanged, cmbFilterJS.SelectedIndexChanged
        ' Both filter boxes share this handler and both indices are re-read, so a change to either
        ' refreshes both. iFilterJS is used by FilterIt in tmrJoyStick_Tick.
        iFilterHT = cmbFilterHT.SelectedIndex
        iFilterJS = cmbFilterJS.SelectedIndex
    End Sub

    Private Sub cmbRatio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRatio.SelectedIndexChanged
        ' The ratio is stored one-based: first item 1, second 2.
        iRatio = cmbRatio.SelectedIndex + 1
    End Sub

    Private Sub numTimeAdj_ValueChanged(sender As Object, e As EventArgs) Handles numTimeAdj.ValueChanged

        ' The target rate is 30 changed by numTimeAdj percent: 10 gives 33, -10 gives 27.
        ' tmrFPS_Tick uses it as its target when audio sync is off.
        dblFPS = 30 + ((30 * numTimeAdj.Value) / 100)

        DebugWriteLine("Time Adjustment: " & dblFPS)
    End Sub

    Private Sub frmMain_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Keys are uppercased first. Letters go to setEyeColor and all others to setEyeBrightness,
        ' whose result decides whether the key counts as handled.
        e.KeyChar = Char.ToUpper(e.KeyChar)

        If Char.IsLetter(e.KeyChar) Then
            e.Handled = setEyeColor(e.KeyChar)
        Else
            e.Handled = setEyeBrightness(e.KeyChar)
        End If

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        dlgAbout.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub TestCommunicationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestCommunicationToolStripMenuItem.Click
        frmTest.Show()
    End Sub

    ''' <summary>
    ''' Stops its own timer and then runs a blocking loop until bolRecord is False, normally through
    ''' picStop_Click. Each pass writes or reads one row of dblReadings: columns 0-2 yaw, pitch,
    ''' roll, 3-5 the three axes, 6-8 the buttons as 1 or 0. Application.DoEvents inside the loop
    ''' lets other UI events, such as the stop click, run.
    ''' </summary>
    Private Sub tmrRecord_Tick(sender As Object, e As EventArgs) Handles tmrRecord.Tick
        Dim readingTime As New Stopwatch
        Dim joyData(2) As Double

        tmrRecord.Stop()

        intReadings = 0
        bolRecord = True

        Do Until bolRecord = False
            readingTime.Start()

            If bolRePlay = False Then
                'Save Data
                dblReadings(intReadings, 0) = valueX_Yaw
                dblReadings(intReadings, 1) = valueY_Pitch
                dblReadings(intReadings, 2) = valueZ_Roll

                If bolJoystickConnected Then
                    dblReadings(intReadings, 3) = dblAxis(0)
                    dblReadings(intReadings, 4) = dblAxis(1)
                    dblReadings(intReadings, 5) = dblAxis(2)

                    For lp = 0 To 2
                        If joystick.Buttons(lp) = True Then
                            dblReadings(intReadings, 6 + lp) = 1
                            bolBtns(lp) = True
                        Else
                            dblReadings(intReadings, 6 + lp) = 0
                            bolBtns(lp) = False
                        End If
                    Next

                Else
                    ' Without a joystick the trackbars give the axes: value / 50 - 1 maps 0 to -1,
                    ' 50 to 0 and 100 to 1. Button columns are not written in this case.
                    dblAxis(0) = (tbAxisA.Value / 50) - 1
                    dblAxis(1) = (tbAxisB.Value / 50) - 1
                    dblAxis(2) = (tbAxisC.Value / 50) - 1

                    dblReadings(intReadings, 3) = dblAxis(0)
                    dblReadings(intReadings, 4) = dblAxis(1)
                    dblReadings(intReadings, 5) = dblAxis(2)
                End If

                ' The row at intReadings is already stored when this check runs. The stop fires
                ' once the index passes 20000, on the 20002nd row.
                If intReadings > 20000 Then 'max # of readings allowed
                    'stop rec
                    picStop_Click(Nothing, Nothing)
                    MessageBox.Show("You have reached the Max # that VSA can import.", "Limit reached", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                ' With audio sync, a player position back at 0 means the audio ran out, so
                ' recording stops.
                If audioLoaded And timeSetting Then 'Automatically Turn itself off
                    'Started recording but the current position is 0, it must be at end.
                    If wmPlayer.Ctlcontrols.currentPosition = 0 Then
                        'stop rec
                        picStop_Click(Nothing, Nothing)

                        MessageBox.Show("Recording Complete", "End of Audio File Reached", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If 'Automatically Turn itself off

            Else 'Playing Back Data

                ' Replay stops once the index reaches the recorded count intReadingsTotal. Before
                ' that, the camera values are restored from the row.
                If intReadings >= intReadingsTotal Then
                    'we're at end of what we recorded
                    'Replay = off, stop playback
                    picStop_Click(Nothing, Nothing)
                Else
                    valueX_Yaw = (dblReadings(intReadings, 0))
                    valueY_Pitch = dblReadings(intReadings, 1)
                    valueZ_Roll = dblReadings(intReadings, 2)
                End If

                If bolJoystickConnected Then
                    dblAxis(0) = dblReadings(intReadings, 3)
                    dblAxis(1) = dblReadings(intReadings, 4)
                    dblAxis(2) = dblReadings(intReadings, 5)

                    ' Button states are restored only with a joystick connected, because only then
                    ' were the 1/0 columns written.
                    For lp = 0 To 2
                        If dblReadings(intReadings, 6 + lp) = 1 Then
                            bolBtns(lp) = True
                        Else
                            bolBtns(lp) = False
                        End If
                    Next
                Else
                    dblAxis(0) = dblReadings(intReadings, 3)
                    dblAxis(1) = dblReadings(intReadings, 4)
                    dblAxis(2) = dblReadings(intReadings, 5)
                End If

            End If
            ' intReadings is both the next row index and the row count, which tmrFPS_Tick divides
            ' by time. intFPSCount counts passes for that timer, which resets it.
            intReadings = intReadings + 1

            intFPSCount = intFPSCount + 1

            Application.DoEvents()

            'set wait in while loop
            Do While bolRecord And timeTotal.ElapsedMilliseconds <= (dblWaitMS * (intReadings))
                ' Waits until the total stopwatch reaches dblWaitMS times the rows done. With
                ' dblWaitMS 33.3, the 30th row is released at about 1000 ms. The target is
                ' measured from the start, so a late pass is followed by a shorter wait instead of
                ' adding up drift.
                System.Threading.Thread.Sleep(1)
                Application.DoEvents()
            Loop

            readingTime.Reset()
        Loop

        DebugWriteLine("Done Recording")
    End Sub

    ''' <summary>
    ''' Rebuilds every slot's limits from the UI on each tick, so edits take effect while connected.
    ''' Axis and camera slots take input × range + default, clamped into [min, max]. Button slots go
    ''' to max when pressed and min when not.
    ''' </summary>
    Private Sub tmrPuppet_Tick(sender As Object, e As EventArgs) Handles tmrPuppet.Tick

        Dim joyData(2) As Double
        Dim valueAxisA_max(8), valueAxisA_min(8), valueAxisA_default(8) As Integer
        Dim valueAxisA_center(8), valueAxisA_servo(8), valueAxisA_range(5) As Integer
        Dim valueAxisA_enable(8) As Boolean

        For c = 0 To 8
            valueAxisA_max(c) = CInt(pMax(c).Text)
            valueAxisA_min(c) = CInt(pMin(c).Text)
            valueAxisA_default(c) = CInt(pDefault(c).Text)
            valueAxisA_servo(c) = CInt(pServo(c).Value)
            valueAxisA_enable(c) = pEnable(c).Checked
        Next

        For lp = 0 To 5
            ' The range is the larger of the spans above and below the default, negated when
            ' reversed. With min 500, default 1500, max 2200, the range is 1000. An axis at 0.8
            ' gives 2300, clamped to 2200, and at -0.8 gives 700. Reversed, 0.8 gives 700.
            If (valueAxisA_max(lp) - valueAxisA_default(lp)) > (valueAxisA_default(lp) - valueAxisA_min(lp)) Then
                valueAxisA_range(lp) = (valueAxisA_max(lp) - valueAxisA_default(lp))
            Else
                valueAxisA_range(lp) = (valueAxisA_default(lp) - valueAxisA_min(lp))
            End If

            If pReverse(lp).Checked Then
                valueAxisA_range(lp) = valueAxisA_range(lp) * -1
            End If
        Next

        ' With a joystick, dblAxis comes from tmrJoyStick_Tick, or from replay, and the buttons
        ' drive slots 6-8. Without one, the trackbars drive slots 3-5 and the button slots are not
        ' moved.
        If bolJoystickConnected Then
            If servoController.isConnected Then

                For c = 3 To 5
                    If valueAxisA_enable(c) Then
                        ' The Double result is rounded when stored in the Integer array.
                        valueAxisA_center(c) = (dblAxis(c - 3) * valueAxisA_range(c)) + valueAxisA_default(c)

                        If valueAxisA_center(c) > valueAxisA_max(c) Then
                            valueAxisA_center(c) = valueAxisA_max(c)
                        End If

                        If valueAxisA_center(c) < valueAxisA_min(c) Then
                            valueAxisA_center(c) = valueAxisA_min(c)
                        End If

                        servoController.moveOneServo(valueAxisA_servo(c), valueAxisA_center(c))
                    End If
                Next

                For c = 6 To 8
                    If valueAxisA_enable(c) Then
                        If bolBtns(c - 6) Then
                            valueAxisA_center(c) = valueAxisA_max(c)
                        Else
                            valueAxisA_center(c) = valueAxisA_min(c)
                        End If

                        servoController.moveOneServo(valueAxisA_servo(c), valueAxisA_center(c))
                    End If
                Next
            End If
        Else
            'read value from scroll bar
            dblAxis(0) = (tbAxisA.Value / 50) - 1
            dblAxis(1) = (tbAxisB.Value / 50) - 1
            dblAxis(2) = (tbAxisC.Value / 50) - 1

            'calculate new servo pos

            If servoController.isConnected Then
                For c = 3 To 5
                    If valueAxisA_enable(c) Then
                        valueAxisA_center(c) = (dblAxis(c - 3) * valueAxisA_range(c)) + valueAxisA_default(c)

                        If valueAxisA_center(c) > valueAxisA_max(c) Then
                            valueAxisA_center(c) = valueAxisA_max(c)
                        End If

                        If valueAxisA_center(c) < valueAxisA_min(c) Then
                            valueAxisA_center(c) = valueAxisA_min(c)
                        End If

                        servoController.moveOneServo(valueAxisA_servo(c), valueAxisA_center(c))
                    End If
                Next
            End If
        End If

        'CAMERA
        If servoController.isConnected Then
            intPingCount = intPingCount + 1

            ' While connected, cards whose name contains "LOR" get LORPing on every third tick,
            ' and the counter restarts.
            If servoController.selectedCard.Contains("LOR") And intPingCount >= 3 Then
                servoController.LORPing()
                intPingCount = 0
            End If

            ' Camera slots use the tracker values, or replayed values, scaled by their range; only
            ' enabled slots are clamped and sent.
            valueAxisA_center(0) = valueX_Yaw * valueAxisA_range(0) + valueAxisA_default(0)
            valueAxisA_center(1) = valueY_Pitch * valueAxisA_range(1) + valueAxisA_default(1)
            valueAxisA_center(2) = valueZ_Roll * valueAxisA_range(2) + valueAxisA_default(2)

            For c = 0 To 2
                If valueAxisA_enable(c) Then

                    If valueAxisA_center(c) > valueAxisA_max(c) Then
                        valueAxisA_center(c) = valueAxisA_max(c)
                    End If

                    If valueAxisA_center(c) < valueAxisA_min(c) Then
                        valueAxisA_center(c) = valueAxisA_min(c)
                    End If

                    servoController.moveOneServo(valueAxisA_servo(c), valueAxisA_center(c))

                End If

            Next

        End If
        If servoController.selectedCard.StartsWith("DMX") Then
            servoController.sendDMX()
        End If
    End Sub

    ''' <summary>
    ''' Measures rows per second and nudges dblWaitMS toward the target: 30 with "Sync with Audio",
    ''' else the rate numTimeAdj_ValueChanged sets. More than 1 below it takes 1 ms off and more
    ''' than 0.01 below it takes 0.05 ms off. More than 1 above it adds 1 ms and more than 0.01
    ''' above it adds 0.05 ms. Within 0.01 of it nothing changes.
    ''' </summary>
    Private Sub tmrFPS_Tick(sender As Object, e As EventArgs) Handles tmrFPS.Tick
        ' The local dblFPS is the measured rate; Me.dblFPS is the target that numTimeAdj sets.
        Dim dblFPS As Double
        ' With audio sync the measured rate is rows per second of audio position; otherwise rows
        ' per second of the stopwatch. For example, 300 rows after 10.5 s gives 28.6 against a
        ' target of 30: more than 1 below, so dblWaitMS drops by 1 and rows come faster.
        Dim dblTarget As Double = If(timeSetting, 30, Me.dblFPS)

        If audioLoaded And timeSetting Then
            dblFPS = intReadings / wmPlayer.Ctlcontrols.currentPosition
        Else
            dblFPS = (intReadings / (timeTotal.ElapsedMilliseconds / 1000))
        End If

        ' The adjustment applies only while recording and after the first two seconds, when the
        ' rate has settled.
        intFPSCount = 0

        If bolRecord Then
            If timeTotal.ElapsedMilliseconds > 2000 Then 'skip first 2 seconds
                If dblFPS < dblTarget - 1 Then
                    dblWaitMS = dblWaitMS - 1
                ElseIf dblFPS < dblTarget - 0.01 Then
                    dblWaitMS = dblWaitMS - 0.05
                ElseIf dblFPS > dblTarget + 1 Then
                    dblWaitMS = dblWaitMS + 1
                ElseIf dblFPS > dblTarget + 0.01 Then
                    dblWaitMS = dblWaitMS + 0.05
                End If
            End If
        End If

        ' Exactly three tracked points hide lblNoDots and light the green LED. Any other count
        ' shows the label and lights red.
        If intIRVecCount = 3 Then
            lblNoDots.Visible = False
            trackIR.setGreenLED(True)
            trackIR.setRedLED(False)
        Else
            lblNoDots.Visible = True
            trackIR.setGreenLED(False)
            trackIR.setRedLED(True)
        End If

        ' The skull image is redrawn and shown on each tick of this timer.
        updateSkull()
        Panel1.BackgroundImage = bitmapImage

        txt_FPS.Text = Str(frameCountAvgTMR) & " FPS || " & Format(dblFPS, "0.0") & " | " & Format(dblWaitMS, "0.0") & "ms"
        lblRecording.Text = timeTotal.Elapsed.Minutes & ":" & Format(timeTotal.Elapsed.Seconds, "00") & " | Frames " & intReadings

        ' Blends this interval's frame count with the previous average, then restarts the count
        ' for the next interval.
        frameCountAvgTMR = (frameCountTMR * 2 + frameCountAvgTMR * 2) / 3
        frameCountTMR = 0

        ' While StopRendering is set, Init is retried on each tick; failures are ignored so the
        ' next tick tries again.
        If StopRendering = True Then
            Try
                Init()
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Axis readings from 0 to 65535 are mapped to -1..1 by value / 32767.5 - 1, so 0 gives -1 and
    ''' 65535 gives 1. Each is filtered with iFilterJS and then smoothed as two parts old to one
    ''' part new. With old 0 and new 0.9 the result is 0.3.
    ''' </summary>
    Private Sub tmrJoyStick_Tick(sender As Object, e As EventArgs) Handles tmrJoyStick.Tick
        Dim ScaleJoystick As Double = 65535 'x y & z
        Dim joyData(2) As Double

        ' During replay the device is not read, so the recorded dblAxis and bolBtns values are
        ' left alone.
        If bolRePlay = False Then 'Disable Joystick while Play Back
            joystick.UpdateStatus()

            joyData(0) = FilterIt(joystick.AxisA / (ScaleJoystick / 2) - 1, iFilterJS)
            joyData(1) = FilterIt(joystick.AxisB / (ScaleJoystick / 2) - 1, iFilterJS)
            joyData(2) = FilterIt(joystick.AxisC / (ScaleJoystick / 2) - 1, iFilterJS)

            'smooth joystick
            dblAxis(0) = ((dblAxis(0) * 2) + joyData(0)) / 3
            dblAxis(1) = ((dblAxis(1) * 2) + joyData(1)) / 3
            dblAxis(2) = ((dblAxis(2) * 2) + joyData(2)) / 3

            'read values
            For lp = 0 To 2
                bolBtns(lp) = joystick.Buttons(lp)
            Next
        End If

        ' Trackbars mirror dblAxis as (x + 1) × 50: -1 gives 0, 0 gives 50 and 1 gives 100. During
        ' replay they follow the recorded axes.
        tbAxisA.Value = ((dblAxis(0) + 1) * 50)
        tbAxisB.Value = ((dblAxis(1) + 1) * 50)
        tbAxisC.Value = ((dblAxis(2) + 1) * 50)

        ' Each button panel shows green when pressed and red otherwise.
        If bolBtns(0) Then
            pnl1.BackColor = Color.Green
        Else
            pnl1.BackColor = Color.Red
        End If

        If bolBtns(1) Then
            pnl2.BackColor = Color.Green
        Else
            pnl2.BackColor = Color.Red
        End If

        If bolBtns(2) Then
            pnl3.BackColor = Color.Green
        Else
            pnl3.BackColor = Color.Red
        End If

    End Sub

    Private Sub AxisABC_Scroll(sender As Object, e As EventArgs) Handles tbAxisC.Scroll, tbAxisB.Scroll, tbAxisA.Scroll
        ' Scroll comes from user movement, so trackbar values set by tmrJoyStick_Tick do not
        ' refresh these labels.
        lblAxisA.Text = tbAxisA.Value
        lblAxisB.Text = tbAxisB.Value
        lblAxisC.Text = tbAxisC.Value
    End Sub

    Private Sub CameraOrJoystick_CheckedChanged(sender As Object, e As EventArgs) Handles radJoystick.CheckedChanged, radCamera.CheckedChanged
        ' bolUseJoystick follows the joystick radio button.
        bolUseJoystick = radJoystick.Checked
    End Sub

    ''' <summary>
    ''' Locks the controller choices while connected and unlocks them after. Parallax and the three
    ''' DMX cards keep the baud box locked either way, and other cards follow Enable.
    ''' </summary>
    Private Sub setPuppetOptions(Enable As Boolean)
        btnPuppetOptions.Enabled = Enable
        btnRefresh.Enabled = Enable
        cmbCard.Enabled = Enable
        cmbCOMPort.Enabled = Enable

        Select Case cmbCard.Text
            Case "Parallax"
                cmbBaudRate.Enabled = False
            Case "DMX 8bit"
                cmbBaudRate.Enabled = False
            Case "DMX 16bit"
                cmbBaudRate.Enabled = False
            Case "DMX BoC"
                cmbBaudRate.Enabled = False
            Case Else
                cmbBaudRate.Enabled = Enable
        End Select
    End Sub

    Private Sub rbAudioSync_CheckedChanged(sender As Object, e As EventArgs) Handles rbAudioSync.CheckedChanged
        ' timeSetting picks audio sync: tmrFPS_Tick then targets 30 rows per second of audio time,
        ' and tmrRecord_Tick stops at the end of the audio.
        timeSetting = rbAudioSync.Checked
    End Sub

    Private Sub ImportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportToolStripMenuItem.Click
        ' The chosen file overwrites settings.ini in strINIFilePath and is reloaded under
        ' bolFirst, so the card change does not prompt for a servo reset.
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            My.Computer.FileSystem.CopyFile(OpenFileDialog.FileName, strINIFilePath & "settings.ini", True)

            bolFirst = True
            LoadSettingsINI()
            bolFirst = False

            MessageBox.Show("Settings have been successfully imported.", "Import Complete.")

        End If
    End Sub

    Private Sub ExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToolStripMenuItem.Click, SendDebugInfoToolStripMenuItem.Click

        ' Current settings are saved first so the exported copy matches the form. The debug-info
        ' menu item uses this same export.
        If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            SaveSettingsINI()

            My.Computer.FileSystem.CopyFile(strINIFilePath & "settings.ini", SaveFileDialog.FileName, True)

            MessageBox.Show("Settings saved to " & SaveFileDialog.FileName, "Export Complete.")

        End If

    End Sub

End Class
