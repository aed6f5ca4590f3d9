Imports CameraManagerNet

''' <summary>
''' Head tracking with the infrared camera, through CameraManagerNet. Connect finds the camera and
''' starts it, Disconnect stops it, and GetLatestFrame hands over the newest frame. With no camera
''' connected, the LED calls do nothing and GetLatestFrame gives Nothing.
''' </summary>
Public Class clsTrackIR
    Private camera As CameraM

    Public ReadOnly Property isConnected As Boolean
        Get
            Return camera IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Returns False when no camera was found.
    ''' </summary>
    Public Function Connect() As Boolean
        Dim manager As New CameraManagerM

        manager.WaitForInitializationM()
        camera = manager.GetCameraM()

        If camera Is Nothing Then
            Return False
        End If

        camera.Start()
        Return True
    End Function

    Public Sub Disconnect()
        If camera IsNot Nothing Then
            camera.Stop()
            camera = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The caller disposes the frame, which releases it.
    ''' </summary>
    Public Function GetLatestFrame() As FrameM
        If camera Is Nothing Then
            Return Nothing
        End If

        Return camera.GetLatestFrame()
    End Function

    Public Sub setRedLED(ByVal state As Boolean)
        If camera IsNot Nothing Then
            camera.SetLED(CameraM.eStatusLEDsM.RedStatusLED, state)
        End If
    End Sub

    Public Sub setGreenLED(ByVal state As Boolean)
        If camera IsNot Nothing Then
            camera.SetLED(CameraM.eStatusLEDsM.GreenStatusLED, state)
        End If
    End Sub
End Class
