Public Class GraphTests

    <Fact>
    Public Sub ClickOnCoGMarkerHidesItForThreeSeconds()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Frm.btnProduceReport.PerformClick()
            Dim CoG As Label = MainForm.Marker(Frm, 0)
            Assert.True(MainForm.WaitFor(Function() CoG.Visible AndAlso CoG.Top > 0))
            Dim Clicked As Date = Now
            MainForm.Click(CoG)
            Assert.False(CoG.Visible)
            Assert.True(MainForm.WaitFor(Function() CoG.Visible, 6))
            Assert.InRange((Now - Clicked).TotalSeconds, 3.0, 6.0)
        End Using
    End Sub

End Class
