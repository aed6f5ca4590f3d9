''' <summary>
''' These tests check that settings survive a restart through settings.ini. Each test deletes the
''' file, opens the main window, changes values, and calls Quit, which closes the window and so
''' saves the file. A new window then loads it, and the shown values are compared. Export and import
''' write and read the same key=value text in a .tss file chosen through the file dialog.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' The file the main window loads when it opens and saves when it closes.
    ''' </summary>
    Private ReadOnly ini As String = strINIFilePath & "settings.ini"

    Private Shared Function Start() As frmMain
        Dim f As New frmMain
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Closes the main window, which saves settings.ini, and drops the servo settings dialog, as
    ''' quitting the program does.
    ''' </summary>
    Private Shared Sub Quit(f As frmMain)
        f.Close()
        ' With the default instance set to Nothing, the next use builds a new dialog, so the servo
        ' values have to come from settings.ini and not from the old dialog's controls.
        TrackSkullV21.My.MyProject.Forms.dlgPuppetOptions = Nothing
    End Sub

    <Fact>
    Public Sub ValuesChangedInTheMainWindowAndServoSettingsComeBackAfterARestart()
        File.Delete(ini)
        Dim f = Start()
        ' Changing the card raises the reset prompt; answering No keeps the servo values set
        ' below.
        UI.Run(Sub()
                   f.cmbCard.Text = "SSC32"
                   ' The last port in the list depends on the machine, so its text is kept for the
                   ' comparison after the restart.
                   f.cmbCOMPort.SelectedIndex = f.cmbCOMPort.Items.Count - 1
                   f.cmbBaudRate.Text = "115200"
                   f.cmbFilterHT.SelectedIndex = 2
                   f.cmbFilterJS.SelectedIndex = 3
                   f.tbSmoothing.Value = 3
                   f.cmbRatio.SelectedIndex = 1
                   f.rbTimeAdjust.Checked = True
                   f.numTimeAdj.Value = 5.5D
                   f.radCamera.Checked = True
               End Sub, DialogResult.No)
        Dim port = f.cmbCOMPort.Text
        ' onForm runs inside the servo settings dialog, edits its values and accepts it, so they
        ' are applied before quitting.
        UI.Run(Sub() f.btnPuppetOptions.PerformClick(), onForm:=Sub(d)
                                                                    pEnable(3).Checked = True
                                                                    pServo(3).Value = 9
                                                                    pMin(0).Text = "2000"
                                                                    pDefault(1).Text = "2800"
                                                                    pMax(5).Text = "3900"
                                                                    pReverse(2).Checked = True
                                                                    pValue(0).Value = 100
                                                                    pValue(1).Value = 7
                                                                    d.AcceptButton.PerformClick()
                                                                End Sub)
        Quit(f)

        f = Start()
        Assert.Equal({"SSC32", port, "115200"}, {f.cmbCard.Text, f.cmbCOMPort.Text, f.cmbBaudRate.Text})
        Assert.Equal({2, 3, 3, 1}, {f.cmbFilterHT.SelectedIndex, f.cmbFilterJS.SelectedIndex, f.tbSmoothing.Value, f.cmbRatio.SelectedIndex})
        Assert.Equal({False, True, True, False}, {f.rbAudioSync.Checked, f.rbTimeAdjust.Checked, f.radCamera.Checked, f.radJoystick.Checked})
        Assert.Equal(5.5D, f.numTimeAdj.Value)
        Assert.Equal({True, False}, {pEnable(3).Checked, pEnable(0).Checked})
        Assert.Equal({9D, 100D, 7D}, {pServo(3).Value, pValue(0).Value, pValue(1).Value})
        Assert.Equal({"2000", "2800", "3900"}, {pMin(0).Text, pDefault(1).Text, pMax(5).Text})
        Assert.Equal({True, False}, {pReverse(2).Checked, pReverse(0).Checked})
        Quit(f)
    End Sub

    <Fact>
    Public Sub ExportWritesAFileThatHoldsTheShownValues()
        File.Delete(ini)
        Dim f = Start()
        f.cmbRatio.SelectedIndex = 1
        pMax(0).Text = "3700"
        ' A new name in the temp folder, so each run exports to a file of its own.
        f.SaveFileDialog.FileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".tss")
        ' The modal form that export opens is accepted, and the messages shown are gathered.
        Dim messages = UI.Run(Sub() f.ExportToolStripMenuItem.PerformClick(), onForm:=Sub(d) d.AcceptButton.PerformClick())
        Quit(f)

        Assert.Equal({"Export Complete.: Settings saved to " & f.SaveFileDialog.FileName}, messages)
        Dim text = File.ReadAllText(f.SaveFileDialog.FileName)
        Assert.Contains("Ratio=1", text)
        Assert.Contains("Max=3700", text)
    End Sub

    <Fact>
    Public Sub ImportOfAFileWithOtherValuesShowsThemWithoutAskingToResetTheServos()
        File.Delete(ini)
        ' Opening and quitting once writes settings.ini with the default values.
        Quit(Start())
        Dim other = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".tss")
        ' The copy relies on the defaults written to the file, miniSSC, Smoothing=1 and Max=3600,
        ' so each Replace finds its text.
        File.WriteAllText(other, File.ReadAllText(ini).Replace("Card=miniSSC", "Card=LOR").Replace("Smoothing=1", "Smoothing=4").Replace("Max=3600", "Max=3500"))

        Dim f = Start()
        f.OpenFileDialog.FileName = other
        Dim messages = UI.Run(Sub() f.ImportToolStripMenuItem.PerformClick(), onForm:=Sub(d) d.AcceptButton.PerformClick())

        ' Only the completion message appears, so changing the card from miniSSC to LOR through
        ' import did not raise the reset prompt.
        Assert.Equal({"Import Complete.: Settings have been successfully imported."}, messages)
        Assert.Equal({"LOR", "4", "3500"}, {f.cmbCard.Text, f.tbSmoothing.Value.ToString(), pMax(0).Text})
        Quit(f)
    End Sub

    <Fact>
    Public Sub AFirstStartWithNoSettingsShowsTheDefaults()
        File.Delete(ini)
        Dim f = Start()
        ' The defaults shown when settings.ini is missing.
        Assert.Equal({"miniSSC", "9600", "1:1"}, {f.cmbCard.Text, f.cmbBaudRate.Text, f.cmbRatio.Text})
        Assert.Equal({1, 0}, {f.tbSmoothing.Value, f.cmbFilterHT.SelectedIndex})
        Assert.Equal({True, True}, {f.rbAudioSync.Checked, f.radJoystick.Checked})
        Assert.Equal({"2400", "3000", "3600"}, {pMin(0).Text, pDefault(0).Text, pMax(0).Text})
        Assert.Equal({255D, 1D}, {pValue(0).Value, pValue(1).Value})
        Quit(f)
    End Sub
End Class
