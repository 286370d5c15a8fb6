''' <summary>
''' Checks the report text: typed values appear with the chosen digits and units in right-aligned
''' columns, and Get_FormatedString pads to a width or gives up.
''' </summary>
Public Class ReportTests

    <Fact>
    Public Sub ReportShowsTypedValuesInChosenDigitsAndUnits()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Frm.nudSize.Value = 2
            Frm.txtWGT(1).Text = "10" : Frm.txtX(1).Text = "0" : Frm.txtY(1).Text = "0"
            Frm.txtWGT(2).Text = "30" : Frm.txtX(2).Text = "100" : Frm.txtY(2).Text = "40"
            Frm.cbxWGT_Digits.SelectedItem = "1" : Frm.cbxXY_Digits.SelectedItem = "0"
            Frm.cbxWGT_unit.Text = "lb" : Frm.cbxXY_Unit.Text = "mm"
            Frm.btnRefreshReport.PerformClick()
            ' The columns are 2, 13, 10 and 9 characters wide, and a last row holds only blanks.
            Assert.Equal(String.Format(" 1{0,13}{1,10}{2,9}" & vbCrLf & " 2{3,13}{4,10}{5,9}" & vbCrLf & "  {6,13}" & vbCrLf,
                                       "10.0", "0", "0", "30.0", "100", "40", ""), Frm.LbLReport.Text)
            Assert.Equal("Total      40.0" & vbCrLf, Frm.LbLReportFooter1.Text)
            ' (10*0 + 30*100) / 40 = 75 and (30*40) / 40 = 30, shown with no decimals as chosen
            ' for X and Y.
            Assert.Equal("Center of Gravity      75       30", Frm.LbLReportFooter2.Text)
            Assert.Equal(" #        (lb)      (mm)     (mm)", Frm.LbLReportCaption3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FormattedStringIsRightAlignedAndEmptyWhenTooLong()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Assert.Equal("   12.5", Frm.Get_FormatedString("12.5", 7))
            Assert.Equal("12.5", Frm.Get_FormatedString("12.5", 4))
            ' A value longer than the width gives an empty string rather than being cut.
            Assert.Equal("", Frm.Get_FormatedString("12.5", 3))
        End Using
    End Sub

End Class
