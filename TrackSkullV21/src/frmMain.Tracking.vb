Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D

Partial Public Class frmMain
    Private StopRendering As Boolean = True
    Private bitmapImage As Bitmap

    ''' <summary>
    ''' Reads the camera's newest frame about 30 times a second while it is connected.
    ''' </summary>
    Private WithEvents tmrTrackIR As New Timer With {.Interval = 33}

    ''' <summary>
    ''' Yaw, pitch and roll of the last frame with three markers before centring, and the pose that
    ''' Center made zero.
    ''' </summary>
    Private dblPose(2), dblCenter(2) As Double

    Private Sub btnIRConnect_Click(sender As Object, e As EventArgs) Handles btnIRConnect.Click
        If trackIR.isConnected Then
            tmrTrackIR.Stop()
            trackIR.Disconnect()

            intIRVecCount = 0
            bitmapImage = Nothing

            btnIRConnect.Text = "Connect"
            btnIRConnect.Image = My.Resources.icons8_disconnected_16
            lblIRStatus.Text = "Currently not" & vbCrLf & "connected..."
        ElseIf trackIR.Connect() Then
            btnIRConnect.Text = "Disconnect"
            btnIRConnect.Image = My.Resources.icons8_connected_16
            lblIRStatus.Text = "Camera" & vbCrLf & "connected..."

            tmrTrackIR.Start()
        Else
            MessageBox.Show("No TrackIR camera was found. Make sure it is plugged in.", "Camera Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnCenter_Click(sender As Object, e As EventArgs) Handles btnCenter.Click
        dblCenter = dblPose.Clone()

        valueX_Yaw = 0
        valueY_Pitch = 0
        valueZ_Roll = 0
    End Sub

    ''' <summary>
    ''' Counts the frame and its markers and draws its picture. With exactly three markers (a
    ''' TrackClip: one on top, two lower at the sides) it reads the pose in the 640x480 picture:
    ''' yaw from the clip's horizontal place (right is positive, a quarter of the width is 1), pitch
    ''' from its height (up is positive, a quarter of the height is 1) and roll from the line between
    ''' the lower markers (right one higher is positive, 45 degrees is 1). Each is centred, kept
    ''' within -1 to 1, divided by the ratio, filtered and smoothed like the joystick axes.
    ''' </summary>
    Private Sub tmrTrackIR_Tick(sender As Object, e As EventArgs) Handles tmrTrackIR.Tick
        Using frame = trackIR.GetLatestFrame()
            If frame Is Nothing Then
                Return
            End If

            frameCountTMR = frameCountTMR + 1
            intIRVecCount = frame.ObjectCount()

            ' Panel1 may be showing the last picture, so only one it never got is disposed.
            If bitmapImage IsNot Nothing AndAlso bitmapImage IsNot Panel1.BackgroundImage Then
                bitmapImage.Dispose()
            End If

            bitmapImage = New Bitmap(frame.Width \ 2, frame.Height \ 2, Imaging.PixelFormat.Format32bppRgb)
            Dim bits = bitmapImage.LockBits(New Rectangle(Point.Empty, bitmapImage.Size), Imaging.ImageLockMode.WriteOnly, bitmapImage.PixelFormat)
            frame.Rasterize(bits.Width, bits.Height, bits.Stride, 32, bits.Scan0)
            bitmapImage.UnlockBits(bits)

            If intIRVecCount <> 3 Or bolRePlay Then
                Return
            End If

            Dim markers = Enumerable.Range(0, 3).Select(Function(i) frame.Object(i)).OrderBy(Function(m) m.Y).ToArray()
            Dim lower = markers.Skip(1).OrderBy(Function(m) m.X).ToArray()
            Dim values() As Double = {valueX_Yaw, valueY_Pitch, valueZ_Roll}

            dblPose(0) = (markers.Average(Function(m) m.X) - frame.Width / 2) / (frame.Width / 4)
            dblPose(1) = (frame.Height / 2 - markers.Average(Function(m) m.Y)) / (frame.Height / 4)
            dblPose(2) = Math.Atan2(lower(0).Y - lower(1).Y, lower(1).X - lower(0).X) / (Math.PI / 4)

            For lp = 0 To 2
                Dim value = FilterIt(Math.Max(-1, Math.Min(1, dblPose(lp) - dblCenter(lp))) / iRatio, iFilterHT)
                values(lp) = (values(lp) * (intSmooth - 1) + value) / intSmooth
            Next

            valueX_Yaw = values(0)
            valueY_Pitch = values(1)
            valueZ_Roll = values(2)
        End Using
    End Sub

    ''' <summary>
    ''' Makes the Direct3D device on PictureBox1 and the head's vertices: crown, chin and four sides,
    ''' the face white. StopRendering turns False only when all of it worked, so a failed Init is
    ''' tried again on the next tmrFPS tick.
    ''' </summary>
    Private Sub Init()
        Dim points(,) As Single = {{0, 0.45, 0}, {0, -0.45, 0}, {0, 0, -0.4}, {0.35, 0, 0}, {0, 0, 0.35}, {-0.35, 0, 0}}
        Dim head As New List(Of CustomVertex.PositionColored)

        d3dDevice = New Device(0, DeviceType.Hardware, PictureBox1, CreateFlags.SoftwareVertexProcessing, New PresentParameters With {.Windowed = True, .SwapEffect = SwapEffect.Discard})
        d3dDevice.RenderState.Lighting = False
        d3dDevice.RenderState.CullMode = Cull.None

        For tip = 0 To 1
            For side = 0 To 3
                For Each p In {tip, 2 + side, 2 + (side + 1) Mod 4}
                    head.Add(New CustomVertex.PositionColored(points(p, 0), points(p, 1), points(p, 2), If(p = 2, Color.White, Color.Gray).ToArgb()))
                Next
            Next
        Next

        vertexBuffer = New VertexBuffer(GetType(CustomVertex.PositionColored), head.Count, d3dDevice, Usage.WriteOnly, CustomVertex.PositionColored.Format, Pool.Managed)
        vertexBuffer.SetData(head.ToArray(), 0, LockFlags.None)

        StopRendering = False
    End Sub

    ''' <summary>
    ''' Draws the head turned by yaw, pitch and roll (1 is 45 degrees), set into the middle of the
    ''' depth range: the joystick's axes with Source = Joystick, else the head-tracking pose. A lost
    ''' device turns StopRendering True, so Init makes it again.
    ''' </summary>
    Private Sub updateSkull()
        If StopRendering Then
            Return
        End If

        Dim pose() As Double = If(bolUseJoystick, dblAxis, {valueX_Yaw, valueY_Pitch, valueZ_Roll})

        Try
            d3dDevice.Clear(ClearFlags.Target, Color.Black, 1.0F, 0)
            d3dDevice.BeginScene()
            d3dDevice.Transform.World = Matrix.Multiply(Matrix.RotationYawPitchRoll(pose(0) * Math.PI / 4, pose(1) * Math.PI / 4, pose(2) * Math.PI / 4), Matrix.Translation(0, 0, 0.5))
            d3dDevice.VertexFormat = CustomVertex.PositionColored.Format
            d3dDevice.SetStreamSource(0, vertexBuffer, 0)
            d3dDevice.DrawPrimitives(PrimitiveType.TriangleList, 0, 8)
            d3dDevice.EndScene()
            d3dDevice.Present()
        Catch ex As Exception
            StopRendering = True
        End Try
    End Sub
End Class
