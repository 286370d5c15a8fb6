''' <summary>
''' Checks input validation. A bad value shows a message, marks its box yellow and disables the
''' other inputs until it is put right. Weight and coordinates each have their own range, and
''' IsValidValue returns an empty string when a value passes.
''' </summary>
Public Class InputCheckTests

    <Fact>
    Public Sub InvalidWeightLocksOtherInputsUntilPutRight()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Dim Others As Control() = {Frm.txtX(1), Frm.txtWGT(3), Frm.btnProduceReport, Frm.btnGraphSettings, Frm.btnRefreshReport, Frm.btnShowGraph, Frm.nudSize, Frm.cbxSampleFiles}
            Frm.txtWGT(2).Text = "abc"
            Assert.Equal("Invalid Value", Frm.LbLErrMsg.Text)
            ' The bad box stays enabled so it can be corrected.
            Assert.True(Frm.LbLErrMsg.Visible And Frm.TimerErrMsg.Enabled And Frm.txtWGT(2).Enabled)
            Assert.Equal(Color.Yellow, Frm.txtWGT(2).BackColor)
            Assert.All(Others, Sub(Ctrl) Assert.False(Ctrl.Enabled))
            Frm.txtWGT(2).Text = "24"
            Assert.False(Frm.LbLErrMsg.Visible Or Frm.TimerErrMsg.Enabled)
            Assert.Equal(Color.White, Frm.txtWGT(2).BackColor)
            Assert.All(Others, Sub(Ctrl) Assert.True(Ctrl.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub WeightXAndYEachCheckTheirOwnRange()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Frm.txtWGT(1).Text = "-1"
            Assert.Equal("Value out of range: [0, 10000]", Frm.LbLErrMsg.Text)
            ' Each bad value is put right before the next box is changed, so each message comes
            ' from its own box's range.
            Frm.txtWGT(1).Text = "22"
            Frm.txtX(1).Text = "10001"
            Assert.Equal("Value out of range: [-10000, 10000]", Frm.LbLErrMsg.Text)
            Frm.txtX(1).Text = "60"
            Frm.txtY(1).Text = "-10001"
            Assert.Equal("Value out of range: [-10000, 10000]", Frm.LbLErrMsg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ValidValueHasInclusiveBoundsAndTagZeroSkipsTheCheck()
        Dim Box As New TextBox With {.Tag = 1}
        For Each Accepted As String In {"0", "10", "7.5"}
            Box.Text = Accepted
            ' Both bounds count as inside: with the range 0 to 10, both 0 and 10 pass.
            Assert.Equal("", Public_Data.IsValidValue(Box, 0, 10))
        Next
        For Each Outside As String In {"10.5", "-0.5"}
            Box.Text = Outside
            Assert.Equal("Value out of range: [0, 10]", Public_Data.IsValidValue(Box, 0, 10))
        Next
        Box.Text = "abc"
        Assert.Equal("Invalid Value", Public_Data.IsValidValue(Box, 0, 10))
        ' A Tag of "0" turns the check off, so even text that is not a number passes.
        Box.Tag = "0"
        Assert.Equal("", Public_Data.IsValidValue(Box, 0, 10))
    End Sub

End Class
