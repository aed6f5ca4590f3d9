Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.DirectX.DirectInput
Imports Microsoft.DirectX.Direct3D
Imports System.Configuration.Install
Imports TrackSkullV21.clsShowGap
Imports TrackSkullV21.clsSmartMotorArray

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every WithEvents control below is Nothing until InitializeComponent has run, so nothing may
    ''' touch a control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form release its window handle and controls even if disposing
        ' the component container throws.
        Try
            ' The container is Nothing when no component needed it, and on the finalizer path
            ' (disposing False) managed objects must not be touched, so both checks are needed.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnBrowse As Button
    Friend WithEvents cmbBaudRate As ComboBox
    Friend WithEvents lblBaudRate As Label
    Friend WithEvents cmbCOMPort As ComboBox
    Friend WithEvents lblComPort As Label
    Friend WithEvents btnConnect As Button
    Friend WithEvents cmbCard As ComboBox
    Friend WithEvents lblController As Label
    Friend WithEvents btnRefresh As Button
    Friend WithEvents btnPuppetOptions As Button
    Friend WithEvents gbPuppet As GroupBox
    Friend WithEvents lblIRStatus As Label
    ''' <summary>
    ''' Because the device is WithEvents, assigning a new device moves any Handles-bound handlers to
    ''' it and detaches them from the old one.
    ''' </summary>
    Friend WithEvents d3dDevice As Microsoft.DirectX.Direct3D.Device

    ''' <summary>
    ''' Starts as Nothing, so any drawing path must create the buffer before using it.
    ''' </summary>
    Private vertexBuffer As Microsoft.DirectX.Direct3D.VertexBuffer
    ''' <summary>
    ''' No initializer, so the joystick is Nothing until it is assigned, and every joystick path
    ''' must check for that first.
    ''' </summary>
    Private joystick As clsDXJoystick
    ''' <summary>
    ''' Field initializers run when the form is constructed, before InitializeComponent, so the
    ''' servo and tracking objects already exist before any control or timer event can fire.
    ''' </summary>
    Private servoController As New clsServoControl
    Private trackIR As New clsTrackIR

    ''' <summary>
    ''' One row a frame of the record loop: yaw, pitch, roll, the three axes and the three buttons.
    ''' The loop stores row 20001 before it stops, and replay reads the row at intReadingsTotal.
    ''' </summary>
    Private dblReadings(20002, 8) As Double
    Private intReadings As Integer
    Private intReadingsTotal As Integer
    Private bolRecord As Boolean
    Private bolRePlay As Boolean
    Private timeTotal As New Stopwatch
    Private dblWaitMS As Double = 1000 / 30
    Private dblFPS As Double = 30
    Private intFPSCount As Integer
    Private frameCountTMR As Integer
    Private frameCountAvgTMR As Integer
    Private audioLoaded As Boolean
    Private timeSetting As Boolean

    ''' <summary>
    ''' The head's yaw, pitch and roll, and the three axes, each from -1 to 1.
    ''' </summary>
    Private valueX_Yaw As Double
    Private valueY_Pitch As Double
    Private valueZ_Roll As Double
    Private dblAxis(2) As Double
    Private bolBtns(2) As Boolean
    Private bolJoystickConnected As Boolean
    Private bolUseJoystick As Boolean
    Private intIRVecCount As Integer
    Private intSmooth As Integer = 1
    Private iRatio As Integer = 1
    Private iFilterHT As Integer
    Private iFilterJS As Integer
    Private intPingCount As Integer

    ''' <summary>
    ''' True while settings load, so that cmbCard_SelectedIndexChanged does not offer to reset them.
    ''' </summary>
    Private bolFirst As Boolean
    Private udpClient As New System.Net.Sockets.UdpClient

End Class
