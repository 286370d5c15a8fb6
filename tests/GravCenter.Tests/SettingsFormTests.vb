''' <summary>
''' Checks the graph settings window. A bad limit locks inputs in both windows, and each limit must
''' keep every cell inside the graph. OK saves the limits and redraws the graph. Closing the window
''' only hides it, after putting back the last good value.
''' </summary>
Public Class SettingsFormTests

    Private Function OpenLimits(Frm As FrnGeavCenter) As FrmGraphSettings
        ' The button opens the settings window that the main form keeps in a private field, which
        ' Settings then reads.
        Frm.btnGraphSettings.PerformClick()
        Return MainForm.Settings(Frm)
    End Function

    <Fact>
    Public Sub InvalidLimitLocksTheInputsOfBothWindowsUntilPutRight()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Dim Limits As FrmGraphSettings = OpenLimits(Frm)
            Dim Others As Control() = {Limits.txtXMin, Limits.btnOk, Frm.txtX(1), Frm.btnProduceReport, Frm.btnRefreshReport, Frm.nudSize}
            Limits.txtXMax.Text = "abc"
            Assert.Equal("Invalid Value", Limits.LbLErrMsg.Text)
            Assert.True(Limits.LbLErrMsg.Visible And Limits.txtXMax.Enabled)
            Assert.Equal(Color.Yellow, Limits.txtXMax.BackColor)
            Assert.All(Others, Sub(Ctrl) Assert.False(Ctrl.Enabled))
            Limits.txtXMax.Text = "600"
            Assert.False(Limits.LbLErrMsg.Visible)
            Assert.Equal(Color.White, Limits.txtXMax.BackColor)
            Assert.All(Others, Sub(Ctrl) Assert.True(Ctrl.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub EachLimitMustKeepEveryCellInside()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Dim Limits As FrmGraphSettings = OpenLimits(Frm)
            ' The lower bound of each maximum is the largest cell value, and the upper bound of
            ' each minimum is the smallest: the cells reach X 460 and Y 250 at most, and X 60 and
            ' Y 50 at least.
            For Each Check In {Tuple.Create(Limits.txtXMax, "459", "Value out of range: [460, 100000]"),
                               Tuple.Create(Limits.txtXMin, "61", "Value out of range: [-100000, 60]"),
                               Tuple.Create(Limits.txtYMax, "249", "Value out of range: [250, 100000]"),
                               Tuple.Create(Limits.txtYMin, "51", "Value out of range: [-100000, 50]")}
                Dim Good As String = Check.Item1.Text
                Check.Item1.Text = Check.Item2
                Assert.Equal(Check.Item3, Limits.LbLErrMsg.Text)
                ' Putting back the old value clears the message, so the next limit is tested
                ' alone.
                Check.Item1.Text = Good
                Assert.Equal("", Limits.LbLErrMsg.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OkRedrawsTheGraphWithTheNewLimits()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Dim Limits As FrmGraphSettings = OpenLimits(Frm)
            Limits.txtXMax.Text = "1000"
            Limits.btnOk.PerformClick()
            Assert.False(Limits.Visible)
            Assert.True(Frm.GrGraph.Visible)
            ' With X_Max at 1000, X 1000 now maps to the right edge.
            Assert.Equal(Frm.picGraph.Width, Frm.GetPicWWgt(1000), 3)
            Assert.Contains("X_Max: 1000", File.ReadAllLines("GravCenterConfig.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingHidesButFirstRestoresTheLastGoodValue()
        ' Limits equal to the boxes' first values change no text as they load.
        Dim Config As String = File.ReadAllText(MainForm.ExamplePath("CoG03_Example.txt")).Replace("Y_Max: 800", "Y_Max: 1000")
        Using Frm As FrnGeavCenter = MainForm.Open(Sub() File.WriteAllText("GravCenterConfig.txt", Config))
            Dim Limits As FrmGraphSettings = OpenLimits(Frm)
            ' With a good value, closing hides the window at once and keeps the form for the next
            ' opening.
            Limits.Close()
            Assert.False(Limits.Visible)
            Limits = OpenLimits(Frm)
            Limits.txtYMax.Text = "abc"
            ' The first close with a bad value restores the last good one and keeps the window
            ' open; the second close hides it without disposing.
            Limits.Close()
            Assert.True(Limits.Visible)
            Assert.Equal("1000", Limits.txtYMax.Text)
            Assert.Equal("", Limits.LbLErrMsg.Text)
            Limits.Close()
            Assert.False(Limits.Visible Or Limits.IsDisposed)
        End Using
    End Sub

End Class
