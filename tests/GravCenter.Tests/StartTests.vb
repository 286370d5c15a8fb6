''' <summary>
''' Checks that a start in an empty folder writes a default config, named on its first line, with
''' four cells, and shows their report: total 100, CoG at 256, 142.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartWritesDefaultsAndShowsTheirReport()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Dim Config As String() = File.ReadAllLines("GravCenterConfig.txt")
            Assert.Equal("GravCenterConfig.txt", Config(0))
            Assert.Contains("Number of Load Cells: 4", Config)
            Assert.Equal("Total       100", Frm.LbLReportFooter1.Text.TrimEnd())
            Assert.Equal("Center of Gravity  256.00   142.00", Frm.LbLReportFooter2.Text)
            Assert.True(Frm.LbLReport.Visible)
        End Using
    End Sub

End Class
