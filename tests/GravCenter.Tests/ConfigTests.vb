''' <summary>
''' Checks how the config file is saved and read at start. Settings and values carry over to a
''' second start in the same folder. A file that is not a config, or is cut short, is kept under a
''' Bad_ name while defaults replace it. A write blocked by another program succeeds on retry once
''' the message is answered.
''' </summary>
Public Class ConfigTests

    <Fact>
    Public Sub NextStartLoadsTheSavedState()
        Dim Saved As String()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Frm.nudSize.Value = 3
            Frm.cbxWGT_unit.Text = "lb" : Frm.cbxXY_Unit.Text = "mm"
            Frm.cbxWGT_Digits.SelectedItem = "2" : Frm.cbxXY_Digits.SelectedItem = "1"
            Frm.txtWGT(3).Text = "12.5" : Frm.txtX(3).Text = "-20" : Frm.txtY(3).Text = "7"
            MainForm.Settings(Frm).txtXMin.Text = "-50"
            ' Refreshing the report writes the config, so the second start below reads these
            ' values.
            Frm.btnRefreshReport.PerformClick()
            Saved = {Frm.LbLReport.Text, Frm.LbLReportCaption3.Text, Frm.LbLReportFooter1.Text, Frm.LbLReportFooter2.Text}
        End Using
        ' Start, unlike Open, stays in the current folder, so it finds the file just saved.
        Using Frm As FrnGeavCenter = MainForm.Start()
            Assert.Equal(3D, Frm.nudSize.Value)
            Assert.Equal({"lb", "mm", "2", "1"}, {Frm.cbxWGT_unit.Text, Frm.cbxXY_Unit.Text, Frm.cbxWGT_Digits.Text, Frm.cbxXY_Digits.Text})
            Assert.Equal({"12.5", "-20", "7"}, {Frm.txtWGT(3).Text, Frm.txtX(3).Text, Frm.txtY(3).Text})
            Assert.Equal("-50", MainForm.Settings(Frm).txtXMin.Text)
            Assert.Equal(Saved, {Frm.LbLReport.Text, Frm.LbLReportCaption3.Text, Frm.LbLReportFooter1.Text, Frm.LbLReportFooter2.Text})
        End Using
    End Sub

    <Fact>
    Public Sub FileThatIsNoConfigIsKeptAsBadAndDefaultsAreUsed()
        Dim Frm As FrnGeavCenter = Nothing
        ' Prepare writes the file before the form starts, so the message is shown while the config
        ' loads.
        Dim Shown As List(Of String) = MainForm.AnsweringOk(Sub() Frm = MainForm.Open(Sub() File.WriteAllText("GravCenterConfig.txt", "Some other file")))
        Using Frm
            Assert.Equal({"Attention"}, Shown)
            Assert.Equal("Some other file", File.ReadAllText("Bad_GravCenterConfig.txt"))
            ' W4: 29 is one of the defaults written in place of the bad file.
            Assert.Contains("W4: 29", File.ReadAllLines("GravCenterConfig.txt"))
            Assert.Equal("Center of Gravity  256.00   142.00", Frm.LbLReportFooter2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ConfigCutShortIsKeptAsBadAndDefaultsAreUsed()
        Dim CutShort As String() = File.ReadAllLines(MainForm.ExamplePath("CoG03_Example.txt")).Take(12).ToArray()
        Dim Frm As FrnGeavCenter = Nothing
        ' The file goes at each message, so a cut-short file taken for a busy one ends its retries.
        Dim Shown As List(Of String) = MainForm.AnsweringOk(Sub() Frm = MainForm.Open(Sub() File.WriteAllLines("GravCenterConfig.txt", CutShort)), Sub() File.Delete("GravCenterConfig.txt"))
        Using Frm
            Assert.Equal({"Attention"}, Shown)
            Assert.Equal(CutShort, File.ReadAllLines("Bad_GravCenterConfig.txt"))
            Assert.Equal("Total       100", Frm.LbLReportFooter1.Text.TrimEnd())
            Assert.Equal("Center of Gravity  256.00   142.00", Frm.LbLReportFooter2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FileHeldByAnotherProgramIsWrittenOnRetry()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Frm.txtWGT(1).Text = "40"
            ' FileShare.None makes the program's write of the config fail while this stream is
            ' open.
            Dim Held As New FileStream("GravCenterConfig.txt", FileMode.Open, FileAccess.Read, FileShare.None)
            ' Closing the stream just before OK lets the retry write the file, so only one message
            ' appears.
            Dim Shown As List(Of String) = MainForm.AnsweringOk(Sub() Frm.btnRefreshReport.PerformClick(), Sub() Held.Close())
            Assert.Equal({"Attention"}, Shown)
            Assert.Contains("W1: 40", File.ReadAllLines("GravCenterConfig.txt"))
        End Using
    End Sub

End Class
