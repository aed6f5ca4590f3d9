Imports System.IO.Ports
Imports FTD2XX_NET

''' <summary>
''' The servo controllers: serial cards on a COM port, and DMX cards through an ENTTEC interface.
''' </summary>
Public Class clsServoControl
    Public selectedCard As String = ""
    Public selectedPort As String = ""
    Public minValue As Integer
    Public maxValue As Integer

    ''' <summary>
    ''' A serial card talks through serialPort. A DMX card sets channels 1 to 512 of dmxData (slot 0
    ''' is the start code 0), and sendDMX sends the whole universe through the ENTTEC interface that
    ''' enttec holds open, in the framing of enttecPort.
    ''' </summary>
    Private serialPort As New SerialPort
    Private enttec As FTDI
    Private enttecPort As String
    Private dmxData(512) As Byte

    Public ReadOnly Property isConnected() As Boolean
        Get
            Return serialPort.IsOpen Or enttec IsNot Nothing
        End Get
    End Property

    Public Function getPorts() As String()
        Return SerialPort.GetPortNames
    End Function

    Public Function getENTTECs() As Boolean
        Dim count As UInteger
        Return New FTDI().GetNumberOfDevices(count) = FTDI.FT_STATUS.FT_OK And count > 0
    End Function

    ''' <summary>
    ''' "ENTTEC_Open" and "ENTTEC_Pro" open the first ENTTEC interface; the Open DMX USB is set to
    ''' DMX's 250000 baud, 8 data bits and 2 stop bits. Any other name is a serial port at baud.
    ''' </summary>
    Public Function openPort(ByVal port As String, ByVal baud As Integer) As Boolean
        closePort()
        Try
            If port.StartsWith("ENTTEC") Then
                Dim device As New FTDI
                If device.OpenByIndex(0) <> FTDI.FT_STATUS.FT_OK Then Return False
                If port = "ENTTEC_Open" Then
                    device.SetBaudRate(250000)
                    device.SetDataCharacteristics(FTDI.FT_DATA_BITS.FT_BITS_8, FTDI.FT_STOP_BITS.FT_STOP_BITS_2, FTDI.FT_PARITY.FT_PARITY_NONE)
                End If
                Array.Clear(dmxData, 0, dmxData.Length)
                enttec = device
                enttecPort = port
            Else
                serialPort = New SerialPort(port, baud)
                serialPort.Open()
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub closePort()
        If serialPort.IsOpen Then
            serialPort.Close()
        End If
        If enttec IsNot Nothing Then
            enttec.Close()
            enttec = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The Parallax servo controller starts at 2400 baud; "!SCSBR" with mode 1 switches it to 38400.
    ''' A port that does not open here is left for openPort to report.
    ''' </summary>
    Public Sub setParallax38K4(ByVal port As String)
        Try
            Using psc As New SerialPort(port, 2400)
                psc.Open()
                psc.Write("!SCSBR" & ChrW(1) & vbCr)
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One servo in the selected card's command format. LOR takes the unit from the puppet options
    ''' and sets the circuit's intensity (0xF0 off to 0x01 full) from the position's place in the
    ''' card's range. DMX 8bit sets one channel; DMX 16bit and DMX BoC set the coarse byte on the
    ''' servo's channel and the fine byte on the next.
    ''' </summary>
    Public Sub moveOneServo(ByVal servo As Integer, ByVal position As Integer)
        Select Case selectedCard
            Case "miniSSC"
                send(255, servo, position)
            Case "SV203"
                send("SV" & servo & "M" & position & vbCr)
            Case "Parallax"
                send("!SC", servo, 0, position And 255, position >> 8, 13)
            Case "Pololu"
                send(&H80, 1, 4, servo, position >> 7, position And &H7F)
            Case "SSC32"
                send("#" & servo & "P" & position & vbCr)
            Case "LOR", "LOR (DMX)"
                send(0, pValue(1).Value, 3, &HF0 - (position - minValue) * &HEF \ (maxValue - minValue), &H7F + servo, 0)
            Case "DMX 8bit"
                setChannel(servo, position)
            Case "DMX 16bit", "DMX BoC"
                setChannel(servo, position >> 8)
                setChannel(servo + 1, position)
        End Select
    End Sub

    ''' <summary>
    ''' The universe as one frame: the Open DMX USB gets a break and then the start code and 512
    ''' channels; the DMX USB Pro gets them in its "Send DMX Packet" message (label 6).
    ''' </summary>
    Public Sub sendDMX()
        If enttec Is Nothing Then Return
        Dim written As UInteger
        If enttecPort = "ENTTEC_Pro" Then
            Dim message(dmxData.Length + 4) As Byte
            message(0) = &H7E
            message(1) = 6
            message(2) = dmxData.Length And 255
            message(3) = dmxData.Length >> 8
            dmxData.CopyTo(message, 4)
            message(message.Length - 1) = &HE7
            enttec.Write(message, message.Length, written)
        Else
            enttec.SetBreak(True)
            enttec.SetBreak(False)
            enttec.Write(dmxData, dmxData.Length, written)
        End If
    End Sub

    ''' <summary>
    ''' LOR units stay active only while they hear the heartbeat; LORStart sends it at once and
    ''' LORPing keeps it going.
    ''' </summary>
    Public Sub LORStart()
        LORPing()
    End Sub

    Public Sub LORPing()
        send(0, &HFF, &H81, &H56, 0)
    End Sub

    ''' <summary>
    ''' The power relay's 8-bit channel: state 0 gives 0 and 1 gives 255. A serial card moves the
    ''' servo to its minimum or maximum instead.
    ''' </summary>
    Public Sub toggleBOC8bit(ByVal servo As Integer, ByVal state As Integer)
        If selectedCard.StartsWith("DMX") Then
            setChannel(servo, state * 255)
        Else
            moveOneServo(servo, If(state = 0, minValue, maxValue))
        End If
    End Sub

    ''' <summary>
    ''' The BoC's battle switch channel, sent at once.
    ''' </summary>
    Public Sub toggleBattleSwitch_On(ByVal servo As Integer)
        setChannel(servo, 255)
        sendDMX()
    End Sub

    Public Sub toggleBattleSwitch_Off(ByVal servo As Integer)
        setChannel(servo, 0)
        sendDMX()
    End Sub

    ''' <summary>
    ''' The BoC's eye brightness (0 to 255) on the eye channel; the colour is on the next channel.
    ''' </summary>
    Public Sub setEyeBrightness(ByVal servo As Integer, ByVal value As Integer)
        setChannel(servo, value)
    End Sub

    Private Sub setChannel(ByVal channel As Integer, ByVal value As Integer)
        If channel >= 1 And channel <= 512 Then
            dmxData(channel) = value And 255
        End If
    End Sub

    ''' <summary>
    ''' Writes the parts to the serial port: text as ASCII, each number as one byte.
    ''' </summary>
    Private Sub send(ByVal ParamArray parts() As Object)
        Dim bytes As New List(Of Byte)
        For Each part In parts
            If TypeOf part Is String Then
                bytes.AddRange(System.Text.Encoding.ASCII.GetBytes(part))
            Else
                bytes.Add(CInt(part) And 255)
            End If
        Next
        serialPort.Write(bytes.ToArray, 0, bytes.Count)
    End Sub
End Class
