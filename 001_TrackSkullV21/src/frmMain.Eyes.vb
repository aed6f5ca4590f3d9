Partial Public Class frmMain
    Private Function setEyeColor(ByVal key As Char) As Boolean
        Return False
    End Function

    Private Function setEyeBrightness(ByVal key As Char) As Boolean
        Return False
    End Function

    Private Sub DebugWriteLine(ByVal text As String)
    End Sub
End Class
