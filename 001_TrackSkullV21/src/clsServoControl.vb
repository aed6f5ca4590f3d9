''' <summary>
''' The servo controllers: serial cards on a COM port, and DMX cards through an ENTTEC interface.
''' </summary>
Public Class clsServoControl
    Public selectedCard As String = ""
    Public selectedPort As String = ""
    Public minValue As Integer
    Public maxValue As Integer

    Public ReadOnly Property isConnected() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Function getPorts() As String()
        Return {}
    End Function

    Public Function getENTTECs() As Boolean
        Return False
    End Function

    Public Function openPort(ByVal port As String, ByVal baud As Integer) As Boolean
        Return False
    End Function

    Public Sub closePort()
    End Sub

    Public Sub setParallax38K4(ByVal port As String)
    End Sub

    Public Sub moveOneServo(ByVal servo As Integer, ByVal position As Integer)
    End Sub

    Public Sub sendDMX()
    End Sub

    Public Sub LORStart()
    End Sub

    Public Sub LORPing()
    End Sub

    Public Sub toggleBOC8bit(ByVal servo As Integer, ByVal state As Integer)
    End Sub

    Public Sub toggleBattleSwitch_On(ByVal servo As Integer)
    End Sub

    Public Sub toggleBattleSwitch_Off(ByVal servo As Integer)
    End Sub

    Public Sub setEyeBrightness(ByVal servo As Integer, ByVal value As Integer)
    End Sub
End Class
