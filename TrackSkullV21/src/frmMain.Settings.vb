Partial Public Class frmMain
    ''' <summary>
    ''' Shows the values kept in settings.ini. With no settings.ini yet (a first start) every control
    ''' keeps its designer value. The caller sets bolFirst, so the controller choice does not ask to
    ''' reset the servo values.
    ''' </summary>
    Private Sub LoadSettingsINI()
        ' Only the file itself is checked here; its individual keys are not checked before the
        ' reads below.
        If Not My.Computer.FileSystem.FileExists(strINIFilePath & "settings.ini") Then
            Exit Sub
        End If

        ' The three puppet settings are restored by their text, while the tracking choices below
        ' are restored by item position.
        cmbCard.Text = ReadKey("settings.ini", "Puppet", "Card")
        cmbCOMPort.Text = ReadKey("settings.ini", "Puppet", "Port")
        cmbBaudRate.Text = ReadKey("settings.ini", "Puppet", "BaudRate")
        ' SelectedIndex, tbSmoothing.Value and numTimeAdj.Value raise ArgumentOutOfRangeException
        ' for a stored number outside the control's range, so the file must fit the current item
        ' lists and limits.
        cmbFilterHT.SelectedIndex = ReadKey("settings.ini", "Tracking", "FilterHT")
        cmbFilterJS.SelectedIndex = ReadKey("settings.ini", "Tracking", "FilterJS")
        tbSmoothing.Value = ReadKey("settings.ini", "Tracking", "Smoothing")
        cmbRatio.SelectedIndex = ReadKey("settings.ini", "Tracking", "Ratio")
        rbAudioSync.Checked = ReadKey("settings.ini", "Time", "AudioSync")
        rbTimeAdjust.Checked = ReadKey("settings.ini", "Time", "TimeAdjust")
        numTimeAdj.Value = ReadKey("settings.ini", "Time", "TimeAdj")
        radCamera.Checked = ReadKey("settings.ini", "Source", "Camera")
        radJoystick.Checked = ReadKey("settings.ini", "Source", "Joystick")

        ' Channels 0 to 12 map to sections Channel0 to Channel12. This loop and the one in
        ' SaveSettingsINI must keep the same bounds and key names, and pEnable, pServo, pMin,
        ' pDefault, pMax and pReverse each need at least 13 entries.
        For lp = 0 To 12
            pEnable(lp).Checked = ReadKey("settings.ini", "Channel" & lp, "Enable")
            pServo(lp).Value = ReadKey("settings.ini", "Channel" & lp, "Servo")
            pMin(lp).Text = ReadKey("settings.ini", "Channel" & lp, "Min")
            pDefault(lp).Text = ReadKey("settings.ini", "Channel" & lp, "Default")
            pMax(lp).Text = ReadKey("settings.ini", "Channel" & lp, "Max")
            pReverse(lp).Checked = ReadKey("settings.ini", "Channel" & lp, "Reverse")
        Next

        ' pValue(0) and pValue(1) come from Value0 and Value1 in the one Values section, not from
        ' a channel section.
        For lp = 0 To 1
            pValue(lp).Value = ReadKey("settings.ini", "Values", "Value" & lp)
        Next
    End Sub

    ''' <summary>
    ''' Writes every value the main window and the servo settings dialog show to settings.ini.
    ''' </summary>
    Private Sub SaveSettingsINI()
        WriteKey("settings.ini", "Puppet", "Card", cmbCard.Text)
        WriteKey("settings.ini", "Puppet", "Port", cmbCOMPort.Text)
        WriteKey("settings.ini", "Puppet", "BaudRate", cmbBaudRate.Text)
        ' The filters and the ratio are saved as item positions, so reordering those combo items
        ' would change what an existing settings.ini restores.
        WriteKey("settings.ini", "Tracking", "FilterHT", cmbFilterHT.SelectedIndex)
        WriteKey("settings.ini", "Tracking", "FilterJS", cmbFilterJS.SelectedIndex)
        WriteKey("settings.ini", "Tracking", "Smoothing", tbSmoothing.Value)
        WriteKey("settings.ini", "Tracking", "Ratio", cmbRatio.SelectedIndex)
        WriteKey("settings.ini", "Time", "AudioSync", rbAudioSync.Checked)
        WriteKey("settings.ini", "Time", "TimeAdjust", rbTimeAdjust.Checked)
        WriteKey("settings.ini", "Time", "TimeAdj", numTimeAdj.Value)
        WriteKey("settings.ini", "Source", "Camera", radCamera.Checked)
        WriteKey("settings.ini", "Source", "Joystick", radJoystick.Checked)

        ' Each channel writes six keys under its own section, with the same names LoadSettingsINI
        ' reads back.
        For lp = 0 To 12
            WriteKey("settings.ini", "Channel" & lp, "Enable", pEnable(lp).Checked)
            WriteKey("settings.ini", "Channel" & lp, "Servo", pServo(lp).Value)
            WriteKey("settings.ini", "Channel" & lp, "Min", pMin(lp).Text)
            WriteKey("settings.ini", "Channel" & lp, "Default", pDefault(lp).Text)
            WriteKey("settings.ini", "Channel" & lp, "Max", pMax(lp).Text)
            WriteKey("settings.ini", "Channel" & lp, "Reverse", pReverse(lp).Checked)
        Next

        ' Only pValue(0) and pValue(1) are kept, matching the two-step loop in LoadSettingsINI.
        For lp = 0 To 1
            WriteKey("settings.ini", "Values", "Value" & lp, pValue(lp).Value)
        Next
    End Sub
End Class
