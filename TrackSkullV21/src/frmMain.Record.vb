Partial Public Class frmMain
    ''' <summary>
    ''' Records through tmrRecord_Tick from row 0, on a clock started here, and plays the loaded audio
    ''' from the same moment; with "Sync with Audio" the loop stops at its end.
    ''' </summary>
    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        btnStart.Enabled = False
        btnReplay.Enabled = False

        bolRePlay = False
        timeTotal.Restart()

        If audioLoaded Then
            wmPlayer.Ctlcontrols.play()
        End If

        tmrRecord.Start()
    End Sub

    ''' <summary>
    ''' Plays the recorded rows back through the same loop, with the audio when one is loaded.
    ''' tmrJoyStick runs meanwhile, so the sliders follow the replayed axes.
    ''' </summary>
    Private Sub btnReplay_Click(sender As Object, e As EventArgs) Handles btnReplay.Click
        btnStart.Enabled = False
        btnReplay.Enabled = False

        bolRePlay = True
        timeTotal.Restart()

        If audioLoaded Then
            wmPlayer.Ctlcontrols.play()
        End If

        tmrJoyStick.Start()
        tmrRecord.Start()
    End Sub

    ''' <summary>
    ''' Ends recording or replay and stops the audio and the clock. Only a recording keeps its number
    ''' of rows in intReadingsTotal; with nothing running nothing else changes.
    ''' </summary>
    Private Sub picStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        tmrRecord.Stop()
        timeTotal.Stop()

        If bolRecord And Not bolRePlay Then
            intReadingsTotal = intReadings
        End If

        bolRecord = False
        bolRePlay = False
        wmPlayer.Ctlcontrols.stop()

        ' Without a joystick tmrJoyStick ran only for the replay.
        If Not bolJoystickConnected Then
            tmrJoyStick.Stop()
        End If

        btnStart.Enabled = True
        btnReplay.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes the recorded rows to the file the user picks, one line a row, the nine columns as
    ''' the loop stored them, separated by commas.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Using dlgExport As New SaveFileDialog With {.Filter = "CSV file (*.csv)|*.csv|All files|*.*", .FileName = "TrackSkull.csv"}
            If dlgExport.ShowDialog = Windows.Forms.DialogResult.OK Then
                Using writer As New IO.StreamWriter(dlgExport.FileName)
                    For row = 0 To intReadingsTotal - 1
                        Dim columns(8) As String

                        For col = 0 To 8
                            columns(col) = dblReadings(row, col).ToString(Globalization.CultureInfo.InvariantCulture)
                        Next

                        writer.WriteLine(String.Join(",", columns))
                    Next
                End Using
            End If
        End Using
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        If LoadAudioFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            wmPlayer.URL = LoadAudioFile.FileName
            audioLoaded = True
        End If
    End Sub
End Class
