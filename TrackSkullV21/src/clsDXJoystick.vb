Imports Microsoft.DirectX.DirectInput

''' <summary>
''' The first attached joystick, through DirectInput.
''' </summary>
Public Class clsDXJoystick
    Private joystickDevice As Device

    ''' <summary>
    ''' The X, Y and Z axes as DirectInput gives them by default, from 0 to 65535, and the first
    ''' three buttons, as of the last UpdateStatus.
    ''' </summary>
    Public AxisA As Integer
    Public AxisB As Integer
    Public AxisC As Integer
    Public Buttons(2) As Boolean

    ''' <summary>
    ''' Opens and acquires the first attached joystick, read in the background so it keeps working
    ''' while the window is not active. False when no joystick is attached.
    ''' </summary>
    Public Function Connect(ByVal owner As Control) As Boolean
        For Each instance As DeviceInstance In Manager.GetDevices(DeviceClass.GameControl, EnumDevicesFlags.AttachedOnly)
            joystickDevice = New Device(instance.InstanceGuid)
            joystickDevice.SetDataFormat(DeviceDataFormat.Joystick)
            joystickDevice.SetCooperativeLevel(owner, CooperativeLevelFlags.Background Or CooperativeLevelFlags.NonExclusive)
            joystickDevice.Acquire()

            Return True
        Next

        Return False
    End Function

    Public Sub Disconnect()
        joystickDevice.Unacquire()
    End Sub

    Public Sub UpdateStatus()
        joystickDevice.Poll()

        Dim state As JoystickState = joystickDevice.CurrentJoystickState
        Dim stateButtons() As Byte = state.GetButtons()

        AxisA = state.X
        AxisB = state.Y
        AxisC = state.Z

        ' DirectInput marks a pressed button with the high bit.
        For lp = 0 To 2
            Buttons(lp) = (stateButtons(lp) And &H80) <> 0
        Next
    End Sub
End Class
