Imports Microsoft.DirectX.DirectInput

''' <summary>
''' The first attached joystick, through DirectInput.
''' </summary>
Public Class clsDXJoystick
    Public AxisA As Integer
    Public AxisB As Integer
    Public AxisC As Integer
    Public Buttons(2) As Boolean

    Public Sub UpdateStatus()
    End Sub
End Class
