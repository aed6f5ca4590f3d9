Partial Public Class frmMain
    ''' <summary>
    ''' The eye colours by key, numbered as the menu items name them: Red 1 ... Teal 9, Black 0.
    ''' </summary>
    Private Const EyeColors As String = "XRGBAOCMPT"
    Private Const UserGuideURL As String = "https://shop.example/product/trackskull/userguide/"
    Private bolDebug As Boolean

    ''' <summary>
    ''' A colour letter sets the eye colour on the address after the BoC's eye address. Returns
    ''' whether it went to the eyes: False for any other key, and while the eyes can't be reached.
    ''' </summary>
    Private Function setEyeColor(ByVal key As Char) As Boolean
        Dim color As Integer = EyeColors.IndexOf(key)
        If color < 0 Then
            Return False
        End If

        Return sendEye(CInt(pServo(11).Value) + 1, color)
    End Function

    ''' <summary>
    ''' A digit sets the eye brightness on the BoC's eye address: 0 Off, 1 Slow Strobe, 2 Fast Strobe,
    ''' 3 Dimmest ... 9 Brightest, and shows it. Returns whether it went to the eyes: False for any
    ''' other key, and while the eyes can't be reached.
    ''' </summary>
    Private Function setEyeBrightness(ByVal key As Char) As Boolean
        If Not Char.IsDigit(key) OrElse Not sendEye(CInt(pServo(11).Value), Val(key)) Then
            Return False
        End If

        lblBright.Text = key
        Return True
    End Function

    ''' <summary>
    ''' Sets an eye address while the eyes are enabled and a controller is connected, and returns
    ''' whether it did.
    ''' </summary>
    Private Function sendEye(ByVal address As Integer, ByVal value As Integer) As Boolean
        If pEnable(11).Checked And servoController.isConnected Then
            servoController.setEyeBrightness(address, value)
            If servoController.selectedCard.StartsWith("DMX") Then
                servoController.sendDMX()
            End If
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The key of each menu item stands in brackets at the end of its text, as in "Red (R)".
    ''' </summary>
    Private Sub EyeColorMenu_Click(sender As Object, e As EventArgs) Handles RedROr1ToolStripMenuItem.Click, GreenGOr2ToolStripMenuItem.Click, BlueBOr3ToolStripMenuItem.Click, AmberAOr4ToolStripMenuItem.Click, OrangeOOr5ToolStripMenuItem.Click, CyanCOr6ToolStripMenuItem.Click, MagentaMOr7ToolStripMenuItem.Click, PurplePOr8ToolStripMenuItem.Click, TealTOr9ToolStripMenuItem.Click, BlackBOr0ToolStripMenuItem.Click
        setEyeColor(sender.Text.Chars(sender.Text.Length - 2))
    End Sub

    Private Sub EyeBrightnessMenu_Click(sender As Object, e As EventArgs) Handles Off0ToolStripMenuItem.Click, SlowStrobe1ToolStripMenuItem.Click, FastStrobe2ToolStripMenuItem.Click, Dimmest3ToolStripMenuItem.Click, Dimmer4ToolStripMenuItem.Click, Dim5ToolStripMenuItem.Click, Moderate6ToolStripMenuItem.Click, Bright7ToolStripMenuItem.Click, Brighter8ToolStripMenuItem.Click, Brightest9ToolStripMenuItem.Click
        setEyeBrightness(sender.Text.Chars(sender.Text.Length - 2))
    End Sub

    Private Sub lblBright_Click(sender As Object, e As EventArgs) Handles lblBright.Click
        mnuContextEYES.Show(lblBright, 0, lblBright.Height)
    End Sub

    Private Sub DebugToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DebugToolStripMenuItem.Click
        bolDebug = Not bolDebug
        DebugToolStripMenuItem.Checked = bolDebug
    End Sub

    Private Sub DebugWriteLine(ByVal text As String)
        If bolDebug Then
            Console.WriteLine(text)
        End If
    End Sub

    Private Sub UserGuideonlineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserGuideonlineToolStripMenuItem.Click
        System.Diagnostics.Process.Start(UserGuideURL)
    End Sub
End Class
