Partial Public Class frmMain
    Private StopRendering As Boolean = True
    Private bitmapImage As Bitmap

    Private Sub Init()
    End Sub

    Private Sub updateSkull()
    End Sub
End Class
