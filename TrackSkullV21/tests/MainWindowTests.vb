''' <summary>
''' Menu and button tests on a shown main window. About opens dlgAbout, and the puppet options
''' dialog refuses OK first for a duplicate servo number and then for a minimum above its default.
''' Test Communication leaves a visible frmTest open.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub AboutShows()
        Using main As New frmMain
            main.Show()
            Dim shown As Form = Nothing
            UI.Run(Sub() main.AboutToolStripMenuItem.PerformClick(), onForm:=Sub(f)
                                                                                shown = f
                                                                                f.Close()
                                                                            End Sub)
            Assert.IsType(Of dlgAbout)(shown)
        End Using
    End Sub

    <Fact>
    Public Sub ServoSettingsRefuseADuplicateServoNumberAndAMinimumAboveTheDefault()
        Using main As New frmMain
            main.Show()
            Dim messages = UI.Run(Sub() main.btnPuppetOptions.PerformClick(), onForm:=Sub(f)
                                                                                         ' Both refusals happen within one dialog, which
                                                                                         ' stays open after each refused OK, so the messages
                                                                                         ' come back in the order they were raised.
                                                                                         Dim dlg = CType(f, dlgPuppetOptions)
                                                                                         dlg.chkEnX.Checked = True
                                                                                         dlg.chkEnY.Checked = True
                                                                                         dlg.numY.Value = dlg.numX.Value
                                                                                         dlg.OK_Button.PerformClick()
                                                                                         ' Giving Y its own number clears the first error, so
                                                                                         ' the second OK is refused only because of the
                                                                                         ' minimum.
                                                                                         dlg.numY.Value = dlg.numX.Value + 1
                                                                                         ' One above X's default breaks the rule that a
                                                                                         ' minimum may not exceed its default.
                                                                                         dlg.txtMinX.Text = CInt(dlg.txtDfltX.Text) + 1
                                                                                         dlg.OK_Button.PerformClick()
                                                                                         f.Close()
                                                                                     End Sub)
            Assert.Equal({"Duplicate Servo Number(s): All channels must have a unique servo number.",
                          "Servo value error: All MINIMUM values must be less than or equal to the DEFAULT values."}, messages)
        End Using
    End Sub

    <Fact>
    Public Sub TestCommunicationOpensItsWindow()
        Using main As New frmMain
            main.Show()
            main.TestCommunicationToolStripMenuItem.PerformClick()
            ' The window opens without a modal dialog, so it is found among the open forms. Single
            ' fails if none or several are open.
            Dim test = Application.OpenForms.OfType(Of frmTest).Single()
            Assert.True(test.Visible)
            test.Close()
        End Using
    End Sub
End Class
