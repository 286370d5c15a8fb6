''' <summary>
''' Changes the load cell count and checks that the saved config, the shown input rows, the report
''' totals and the graph markers all follow it.
''' </summary>
Public Class CellCountTests

    <Fact>
    Public Sub CellCountShowsItsRowsAndMarkersAndRedoesTheView()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Frm.nudSize.Value = 2
            Dim Saved As String() = File.ReadAllLines("GravCenterConfig.txt")
            Assert.Contains("Number of Load Cells: 2", Saved)
            Assert.DoesNotContain("X3: 460", Saved)
            Assert.True(Frm.txtX(2).Visible)
            Assert.False(Frm.txtX(3).Visible Or Frm.txtX(4).Visible)
            ' Only the cells still counted add up: 46 for two cells, then 71 once cell 3's 25 is
            ' counted again.
            Assert.Equal("Total        46" & vbCrLf, Frm.LbLReportFooter1.Text)
            Assert.Equal("Center of Gravity  268.70   250.00", Frm.LbLReportFooter2.Text)
            Assert.True(Frm.LbLReport.Visible)

            Frm.btnProduceReport.PerformClick()
            ' With the graph shown, a change of count redraws it at once, so marker 3 appears and
            ' marker 4 stays hidden.
            Frm.nudSize.Value = 3
            Assert.True(Frm.GrGraph.Visible)
            Assert.True(MainForm.Marker(Frm, 3).Visible)
            Assert.False(MainForm.Marker(Frm, 4).Visible)
            Assert.Equal("Total        71" & vbCrLf, Frm.LbLReportFooter1.Text)
        End Using
    End Sub

End Class
