Public Class EyesTests
    <Fact>
    Public Sub WithDebugOnChangingTheTimeAdjustmentWritesALineAndWithItOffNothing()
        Dim console As New StringWriter
        Dim out = System.Console.Out
        System.Console.SetOut(console)
        Using main As New frmMain
            main.Show()
            main.numTimeAdj.Value = 10
            Assert.Equal("", console.ToString())
            main.DebugToolStripMenuItem.PerformClick()
            main.numTimeAdj.Value = -10
            Assert.Equal("Time Adjustment: 27" & vbLf, console.ToString().Replace(vbCr, ""))
        End Using
        System.Console.SetOut(out)
    End Sub

    <Fact>
    Public Sub SendDebugReportWritesTheSettingsFile()
        Dim report = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".tss")
        Using main As New frmMain
            main.Show()
            UI.Run(Sub() main.cmbCard.Text = "SSC32", DialogResult.No)
            UI.Run(Sub() main.SendDebugInfoToolStripMenuItem.PerformClick(), onForm:=Sub(f) FileDialogs.Pick(f, report))
        End Using
        Assert.Contains("SSC32", File.ReadAllText(report))
    End Sub
End Class
