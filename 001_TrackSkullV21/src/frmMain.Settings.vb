Partial Public Class frmMain
    Private Sub LoadSettingsINI()
    End Sub

    Private Sub SaveSettingsINI()
    End Sub
End Class
