Partial Public Class frmMain
    Private Sub picStop_Click(sender As Object, e As EventArgs)
    End Sub
End Class
