Imports CameraManagerNet

''' <summary>
''' Head tracking with the infrared camera, through CameraManagerNet.
''' </summary>
Public Class clsTrackIR
    Public Sub setRedLED(ByVal state As Boolean)
    End Sub

    Public Sub setGreenLED(ByVal state As Boolean)
    End Sub
End Class
