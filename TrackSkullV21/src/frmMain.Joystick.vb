Partial Public Class frmMain
    ''' <summary>
    ''' The input filter of cmbFilterJS and cmbFilterHT: level 0 ("No Filter") leaves the value as
    ''' it is, and level n raises its size to the power n + 1 and keeps its sign. A value from -1 to
    ''' 1 therefore keeps -1, 0 and 1 where they are, and each level is flatter near the centre than
    ''' the one before (0.5 gives 0.5, 0.25, 0.125, 0.0625).
    ''' </summary>
    Private Function FilterIt(ByVal value As Double, ByVal level As Integer) As Double
        Return Math.Sign(value) * Math.Abs(value) ^ (level + 1)
    End Function

    ''' <summary>
    ''' Connects the first attached joystick and starts tmrJoyStick, or disconnects it. While it is
    ''' connected, tmrPuppet and the record loop take the axes and buttons from it instead of the
    ''' sliders.
    ''' </summary>
    Private Sub btnJSConnect_Click(sender As Object, e As EventArgs) Handles btnJSConnect.Click
        If bolJoystickConnected Then
            tmrJoyStick.Stop()
            bolJoystickConnected = False
            joystick.Disconnect()
            joystick = Nothing

            btnJSConnect.Text = "Connect"
            btnJSConnect.Image = My.Resources.icons8_disconnected_16
            lblJSStatus.Text = "Currently not" & vbCrLf & "connected..."
        Else
            joystick = New clsDXJoystick

            If joystick.Connect(Me) Then
                bolJoystickConnected = True
                tmrJoyStick.Start()

                btnJSConnect.Text = "Disconnect"
                btnJSConnect.Image = My.Resources.icons8_connected_16
                lblJSStatus.Text = "Currently" & vbCrLf & "connected..."
            Else
                joystick = Nothing

                MessageBox.Show("No joystick was found. Please make sure it is plugged in.", "Joystick Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows how each filter level shapes the response.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Dim picFilterLevels As New PictureBox With {.Image = My.Resources.FilterLevels, .SizeMode = PictureBoxSizeMode.AutoSize}
        Dim frmFilterLevels As New Form With {.Text = "Filter Levels", .FormBorderStyle = FormBorderStyle.FixedToolWindow, .StartPosition = FormStartPosition.CenterParent}

        frmFilterLevels.Controls.Add(picFilterLevels)
        frmFilterLevels.ClientSize = picFilterLevels.Size
        frmFilterLevels.ShowDialog(Me)
        frmFilterLevels.Dispose()
    End Sub
End Class
