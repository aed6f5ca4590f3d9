Imports Microsoft.Win32

Public Class TrialTests
    Private Shared Sub ClearTrial()
        Registry.CurrentUser.OpenSubKey("Software", True).DeleteSubKeyTree(New frmReg().RegSubKeyName, False)
    End Sub

    <Fact>
    Public Sub FirstStartShowsTheDaysLeftAndContinueOpensTheMainWindow()
        ClearTrial()
        Dim reg As New frmReg
        reg.Show()
        Assert.Equal("You have 10 days remaining in your free trial period.", reg.TrialText.Text)
        Assert.True(reg.unregbutton.Enabled)

        Dim opened As String = Nothing
        UI.Run(Sub() reg.unregbutton.PerformClick(), onForm:=Sub(f)
                                                             opened = f.Name
                                                             f.Close()
                                                         End Sub)
        Assert.Equal("frmMain", opened)
    End Sub
End Class
