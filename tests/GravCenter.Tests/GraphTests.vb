''' <summary>
''' Checks the graph view. The report button switches between report and graph, and markers sit at
''' the pixel of their cell's coordinates, with Y growing upward. Clicking the CoG marker hides it
''' for about three seconds. An overlap of the CoG marker with cell markers is reported.
''' </summary>
Public Class GraphTests

    <Fact>
    Public Sub ClickOnCoGMarkerHidesItForThreeSeconds()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Frm.btnProduceReport.PerformClick()
            Dim CoG As Label = MainForm.Marker(Frm, 0)
            Assert.True(CoG.Visible)
            Dim Clicked As Date = Now
            MainForm.Click(CoG)
            Assert.False(CoG.Visible)
            ' Up to 8 seconds are allowed so a slow timer tick does not fail the test, while the
            ' range below still rules out an early return.
            Assert.True(MainForm.WaitFor(Function() CoG.Visible, 8))
            Assert.InRange((Now - Clicked).TotalSeconds, 3.0, 8.0)
        End Using
    End Sub

    <Fact>
    Public Sub ReportGraphTogglesAndPlacesMarkersOnTheirPoints()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Frm.btnProduceReport.PerformClick()
            Assert.True(Frm.GrGraph.Visible)
            Assert.False(Frm.LbLReport.Visible)
            Assert.Equal("Center of Gravity Graph", Frm.LbLReportHeader.Text)
            Dim Cell As Label = MainForm.Marker(Frm, 2)
            ' The marker's corner sits 11 pixels left of and above its point, past the picture's
            ' one-pixel offset.
            Dim Left As Integer = Frm.picGraph.Left + 1 + CInt(Frm.GetPicWWgt(460)) - 11
            Dim Top As Integer = Frm.picGraph.Top + 1 + CInt(Frm.GetPicHWgt(250)) - 11
            ' Markers are placed as events run, so the test waits rather than checking at once.
            Assert.True(MainForm.WaitFor(Function() Cell.Left = Left And Cell.Top = Top))
            Assert.Equal("CoG:  W = 100 (kg)" & vbCrLf & "X = 256.00 (cm),  Y = 142.00 (cm)", Frm.ToolTip1.GetToolTip(MainForm.Marker(Frm, 0)))

            Frm.btnProduceReport.PerformClick()
            Assert.False(Frm.GrGraph.Visible)
            Assert.True(Frm.LbLReport.Visible)
            Assert.Equal("Center of Gravity Report", Frm.LbLReportHeader.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GraphMapsLimitsToItsEdgesWithYUpward()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Frm.btnProduceReport.PerformClick()
            Assert.Equal(0, Frm.GetPicWWgt(0))
            ' The default limits of 0 to 500 in X and 0 to 300 in Y map to the picture's edges; Y
            ' 0 goes to the bottom and Y 300 to the top.
            Assert.Equal(Frm.picGraph.Width / 2, Frm.GetPicWWgt(250), 3)
            Assert.Equal(Frm.picGraph.Width, Frm.GetPicWWgt(500), 3)
            Assert.Equal(Frm.picGraph.Height, Frm.GetPicHWgt(0), 3)
            Assert.Equal(0, Frm.GetPicHWgt(300), 3)
        End Using
    End Sub

    <Fact>
    Public Sub RefreshWarnsWhenCoGMarkerHidesACell()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Frm.btnProduceReport.PerformClick()
            For i As Integer = 2 To 4
                ' Zeroing cells 2 to 4 puts the CoG on cell 1, under its marker.
                Frm.txtWGT(i).Text = "0"
            Next
            Frm.btnShowGraph.PerformClick()
            Assert.True(MainForm.WaitFor(Function() Frm.LbLErrMsg.Text = "CoG overlaps an LC. Click on CoG to see the LC."))
            Assert.True(Frm.LbLErrMsg.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OverlapCountsCornersInsideTheCoGMarkerAndAddsUpOverCells()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Frm.btnProduceReport.PerformClick()
            Dim Place = Sub(Index As Integer, Left As Integer, Top As Integer)
                            MainForm.Marker(Frm, Index).Left = Left
                            MainForm.Marker(Frm, Index).Top = Top
                        End Sub
            ' Cells 2 to 4 go to the corner, away from the CoG at (100, 100), so each check turns
            ' on the cells moved next to it.
            Place(0, 100, 100) : Place(2, 0, 0) : Place(3, 0, 0) : Place(4, 0, 0)
            Place(1, 110, 110)
            Assert.True(Frm.IsLoadCellOverlapedWithCoG())
            ' An offset of 12 pixels leaves cell 1 clear, while an offset of 10 does not.
            Place(1, 112, 112)
            Assert.False(Frm.IsLoadCellOverlapedWithCoG())
            Place(2, 88, 88)
            Assert.True(Frm.IsLoadCellOverlapedWithCoG())
            ' Cells 3 and 4 each lie too far out to count alone, but together they reach an
            ' overlap, so the counts add up over cells.
            Place(1, 0, 0) : Place(2, 0, 0) : Place(3, 88, 112)
            Assert.False(Frm.IsLoadCellOverlapedWithCoG())
            Place(4, 112, 88)
            Assert.True(Frm.IsLoadCellOverlapedWithCoG())
        End Using
    End Sub

End Class
