''' <summary>
''' Copies one example into the working folder and checks that the example list offers it by its
''' number, and that choosing it loads its three cells into the report and graph.
''' </summary>
Public Class ExampleTests

    <Fact>
    Public Sub ChoosingAnExampleLoadsItsCellsAndShowsItsGraph()
        Using Frm As FrnGeavCenter = MainForm.Open(Sub() MainForm.CopyExample("CoG03_Example.txt"))
            Assert.Equal({"03"}, Frm.cbxSampleFiles.Items.Cast(Of String)())
            Frm.cbxSampleFiles.SelectedIndex = 0
            Assert.Equal(3D, Frm.nudSize.Value)
            Assert.Equal("Center of Gravity   540.0    340.0", Frm.LbLReportFooter2.Text)
            Assert.DoesNotContain(" 4", Frm.LbLReport.Text)
            Assert.True(Frm.GrGraph.Visible)
            Assert.False(MainForm.Marker(Frm, 4).Visible)
        End Using
    End Sub

End Class
