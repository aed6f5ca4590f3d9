Public Class frmTest
    Public servoController As New clsServoControl
    Private Sub btnGo_Click(sender As Object, e As EventArgs) Handles btnGo.Click
        If Not IsNumeric(txtServo.Text) Or Not IsNumeric(txtPosition.Text) Then
            MessageBox.Show("Please enter a Servo and Position #.", "Missing values", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        servoController.moveOneServo(CInt(txtServo.Text), CInt(txtPosition.Text))
        'If DMX Controller, send out the DMX...
        If servoController.selectedCard.StartsWith("DMX") Then
            servoController.sendDMX()
        End If
    End Sub

    Private Sub frmTest_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.cmbCOMPort.Items.Clear()
        Me.cmbCOMPort.Items.AddRange(servoController.getPorts)
        Try
            If servoController.getENTTECs Then
                Me.cmbCOMPort.Items.Add("ENTTEC_Open")
                Me.cmbCOMPort.Items.Add("ENTTEC_Pro")
            End If
        Catch
            'do nothing
        End Try

        cmbBaudRate.SelectedIndex = 0
        If cmbCOMPort.Items.Count > 0 Then
            cmbCOMPort.SelectedIndex = 0
        End If
        cmbController.SelectedIndex = 0
    End Sub

    Private Sub frmTest_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If btnDisconnect.Enabled = True Then
            Call btnDisconnect_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cmbController_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbController.SelectedIndexChanged
        'NOTE: The below needs to be updated if others are to be added...
        'load the appropriate min/max values for the controller selected...
        'First, enable baud rate. It is then disabled if the card does NOT allow for selecting a baud rate
        cmbBaudRate.Enabled = True
        Select Case cmbController.Text
            Case "miniSSC"
                servoController.minValue = 0
                servoController.maxValue = 254
            Case "SV203"
                servoController.minValue = 1
                servoController.maxValue = 255
            Case "Parallax"
                cmbBaudRate.Text = "38400"
                cmbBaudRate.Enabled = False
                servoController.minValue = 250
                servoController.maxValue = 1250
            Case "Pololu"
                servoController.minValue = 500
                servoController.maxValue = 5500
            Case "SSC32"
                servoController.minValue = 500
                servoController.maxValue = 2500
            Case "DMX 8bit"
                servoController.minValue = 0
                servoController.maxValue = 255
                cmbBaudRate.Enabled = False
            Case "DMX 16bit"
                servoController.minValue = 250
                servoController.maxValue = 1250
                cmbBaudRate.Enabled = False
            Case "DMX BoC"
                servoController.minValue = 250
                servoController.maxValue = 1250
                cmbBaudRate.Enabled = False
            Case "LOR"
                cmbBaudRate.Text = "57600"
                cmbBaudRate.Enabled = False
                servoController.minValue = 0
                servoController.maxValue = 100
            Case "LOR (DMX)"
                cmbBaudRate.Text = "57600"
                cmbBaudRate.Enabled = False
                servoController.minValue = 0
                servoController.maxValue = 255
        End Select
    End Sub

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        servoController.selectedCard = cmbController.Text
        servoController.selectedPort = cmbCOMPort.Text

        If String.IsNullOrEmpty(cmbController.Text) Or String.IsNullOrEmpty(cmbCOMPort.Text) Then
            MessageBox.Show("Please select a Controller and Port.", "Controller/Port Mismatch", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        If (cmbController.Text.StartsWith("DMX")) And (Not cmbCOMPort.Text.StartsWith("ENTTEC")) Then
            MessageBox.Show("DMX controllers must be connected via an ENTTEC port.")
            Return
        ElseIf (Not cmbController.Text.StartsWith("DMX")) And (cmbCOMPort.Text.StartsWith("ENTTEC")) Then
            MessageBox.Show("Non-DMX controllers must be connected via a com port (not ENTTEC).")
            Return
        End If
        'If Parallax controller, then need to do something different here to get it setup...
        If cmbController.Text = "Parallax" Then
            Call servoController.setParallax38K4(cmbCOMPort.Text)
        End If
        'Open COM port...
        If servoController.openPort(cmbCOMPort.Text, CInt(cmbBaudRate.Text)) = True Then
            'if successful then be sure the buttons are correct 
            btnGo.Enabled = True
            btnDisconnect.Enabled = True
            btnConnect.Enabled = False

        Else
            MessageBox.Show("Unable to open comm port")
        End If
    End Sub

    Private Sub btnDisconnect_Click(sender As Object, e As EventArgs) Handles btnDisconnect.Click
        btnDisconnect.Enabled = False
        servoController.closePort()
        btnConnect.Enabled = True
        btnGo.Enabled = False
    End Sub

    Private Sub cmbCOMPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCOMPort.SelectedIndexChanged
        If cmbCOMPort.Text.StartsWith("ENTTEC") Then
            'Baud rate not used for ENTTEC...
            cmbBaudRate.Enabled = False
        Else
            cmbBaudRate.Enabled = True
        End If
    End Sub
End Class
