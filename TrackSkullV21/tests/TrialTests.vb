Imports Microsoft.Win32

Public Class TrialTests
    ''' <summary>
    ''' The registry key name comes from a frmReg instance, so it always matches the key the form
    ''' reads.
    ''' </summary>
    Private Shared ReadOnly SubKey As String = New frmReg().RegSubKeyName

    ''' <summary>
    ''' A trial that started daysAgo days ago (negative: a clock set back), written as CreateRegKeys writes it.
    ''' </summary>
    Private Shared Sub StartTrial(Optional daysAgo As Integer? = Nothing)
        ' False means a missing key raises no error; with no daysAgo, the key stays deleted and
        ' the next start is a first start.
        Registry.CurrentUser.OpenSubKey("Software", True).DeleteSubKeyTree(SubKey, False)
        If daysAgo.HasValue Then
            Dim reg As New frmReg
            ' A negative daysAgo gives a date in the future, as a clock set back would leave it.
            Dim d As Date = Date.Now.AddDays(-daysAgo.Value)
            Dim key = Registry.CurrentUser.OpenSubKey("Software", True).CreateSubKey(SubKey)
            ' The day, month and year are each stored encrypted by frmReg under these value names.
            key.SetValue("UserSettings", reg.Encrypt(d.Day))
            key.SetValue("OperatingSystem", reg.Encrypt(d.Month))
            key.SetValue("GUID", reg.Encrypt(d.Year))
            key.Close()
        End If
    End Sub

    <Fact>
    Public Sub FirstStartShowsTheDaysLeftAndContinueOpensTheMainWindow()
        StartTrial()
        Dim reg As New frmReg
        reg.Show()
        ' A first start writes a new trial and shows the full ten days.
        Assert.Equal("You have 10 days remaining in your free trial period.", reg.TrialText.Text)
        Assert.True(reg.unregbutton.Enabled)

        Dim opened As String = Nothing
        ' onForm records the name of the form that Continue opens and closes it, so the test does
        ' not keep it open.
        UI.Run(Sub() reg.unregbutton.PerformClick(), onForm:=Sub(f)
                                                             opened = f.Name
                                                             f.Close()
                                                         End Sub)
        Assert.Equal("frmMain", opened)
    End Sub

    <Fact>
    Public Sub TheTrialCountsDownAndLocksWhenItRunsOutOrTheClockIsSetBack()
        StartTrial(3)
        Using reg As New frmReg
            reg.Show()
            ' A trial started three days ago leaves 7 of the 10 days.
            Assert.Equal("You have 7 days remaining in your free trial period.", reg.TrialText.Text)
        End Using

        ' Eleven days ago is past the trial, and minus two is a clock set back; in both cases
        ' Continue is disabled and the trial is over.
        For Each daysAgo In {11, -2}
            StartTrial(daysAgo)
            Using reg As New frmReg
                reg.Show()
                Assert.False(reg.unregbutton.Enabled)
                Assert.False(reg.InTrial)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub TheUnlockDialogStoresWhatWasTypedEncryptedAndTheNextStartChecksIt()
        StartTrial(1)
        Dim reg As New frmReg
        reg.Show()
        Dim messages = UI.Run(Sub() reg.unlockbutton.PerformClick(), onForm:=Sub(f)
                                                                                Dim dlg = CType(f, dlgReg)
                                                                                dlg.txtName.Text = "Ann Example"
                                                                                dlg.txtCode.Text = "ABCD-EFGH-IJKL-MNOP"
                                                                                dlg.OK_Button.PerformClick()
                                                                            End Sub)
        Assert.Equal({"Registration: Please restart the program to complete the registration."}, messages)

        Dim key = Registry.CurrentUser.OpenSubKey("Software\" & SubKey)
        ' The stored name is not the typed text, but DecryptU turns it back into it.
        Assert.NotEqual("Ann Example", key.GetValue("USERID"))
        Assert.Equal("Ann Example", reg.DecryptU(key.GetValue("USERID")))

        Using nextStart As New frmReg
            nextStart.Show()
            Assert.Equal("Ann Example", nextStart.RN)
            ' The code is read back without its dashes.
            Assert.Equal("ABCDEFGHIJKLMNOP", nextStart.RC)
            ' This made-up code does not unlock the full version, so the next start stays in the
            ' trial.
            Assert.False(nextStart.FullVersion)
            Assert.True(nextStart.InTrial)
        End Using
    End Sub
End Class
